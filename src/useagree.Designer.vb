<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class useagree
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(useagree))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.GroupBox1.Location = New System.Drawing.Point(618, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 56)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 40)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Back to Regestration"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(346, 520)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(120, 32)
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(248, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(270, 96)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Items.AddRange(New Object() {"PLEASE READ THIS END USER LISCENSE AGREEMENT AND DISCLAIMER OF LIABILITY CAREFULLY BEFORE INSTALLING THE GEEK IN A BOX. IF YOU DO NOT AGREE WITH THIS END USER LISCENSE AGREEMENT OR DISCLAIMER OF LIABILITY, THEN DO NOT USE OR COMPLETE THE INSTALLATION OF THE GEEK IN A BOX.", "END USER LISCENSE AGREEMENT", "TERMS AND CONDITIONS", "The parties, intending to be legally bound, agree as follows:", "1.0. TERMS AND CONDITIONS OF USE OF THE SOFTWARE PRODUCT (GEEK IN A BOX)", "1.1. This End User License Agreement for the Software Product (Geek in a box) is a legal agree" & _
        "ment between you and. By installing and using this Software Product (Geek in a box)" & _
        ", you agree that you have read, understand, and accept the terms and conditions se" & _
        "t forth in this End User License Agreement and agree to be bound by the terms ther" & _
        "eof as set forth herein.", "1.2. This End User License Agreement gives you a limited license to use the Software " & _
        "Product (Geek in a box). ElveNex® retains all right, title, and interest, includin" & _
        "g all copyright, trademark, trade secret, and intellectual property rights, in and" & _
        " to the Software Product (Geek in a box) as an independent work and as an underlyi" & _
        "ng work serving as a basis for any application you may develop, and all copies the" & _
        "reof. All rights not specifically granted and set out in this End User License Agr" & _
        "eement, including but not limited to any and all Federal and International copyrig" & _
        "hts, are reserved by ElveNex®.", "1.3. The Software Product (Geek in a box) can be installed on one computer.", "1.4. You may install the Software Product (Geek in a box) on a laptop if such laptop is" & _
        " used exclusively by the same developer. The second copy is not to be used at the " & _
        "same time as the copy of the Software Product (Geek in a box) on the primary compu" & _
        "ter.", "1.5. The Software Product (Geek in a box) cannot be installed, shared, or used concur" & _
        "rently on different computers.", "1.6. You are not allowed to electronically transfer, make, or distribute copies of the S" & _
        "oftware Product (Geek in a box).", "1.7. Installation on a network server is strictly prohibited under the terms and conditi" & _
        "ons of this End User License Agreement. You will need to purchase additional lice" & _
        "nses for each computer to which the Software Product (Geek in a box) will be distr" & _
        "ibuted.", "1.8. You are required to purchase additional licenses for each computer for which the" & _
        " Software Product (Geek in a box) will be used.", "1.9. The limited license to use the Software Product (Geek in a box) for which you are " & _
        "being granted under the terms and conditions of this End User License Agreement ar" & _
        "e non-transferable and are to be used only within your company.", "1.10. The reselling by you or anyone within your company of the limited license to use " & _
        "the Software Product (Geek in a box) for which you are being granted under the terms" & _
        " and conditions of this End User License Agreement is strictly prohibited.", "1.11. End users of your application are strictly prohibited from redistributing the Sof" & _
        "tware Product (Geek in a box).", "1.12. You hereby agree not to modify, translate, reverse engineer, decompile, or disassembl" & _
        "e the Software Product (Geek in a box) or any part thereof or otherwise attempt to " & _
        "derive source code or create derivative works therefrom.", "1.13. ElveNex® makes no warranty, either express or implied, that:", "1.13.1. The Software Product (Geek in a box) will meet your specific requirements. You " & _
        "hereby agree you have read and understand the Software Product (Geek in a box) fea" & _
        "tures and capabilities. Products cannot be exchanged, returned, or refunded in any" & _
        " manner. ", "1.13.2. The Software Product (Geek in a box) is bug free, error free, or results obt" & _
        "ained from the use of the Software Product (Geek in a box) will be effective, accur" & _
        "ate, or reliable for your particular use. Bugs should be reported to ElveNex® and" & _
        " if and when possible will be remedied by ElveNex®. ElveNex® reserves the right " & _
        "to distribute product updates.", "1.14. It is possible that documentation could include technical or other mistakes, inacc" & _
        "uracies, or typographical errors. ElveNex® may make changes to the documentation." & _
        "", "1.15. ElveNex® assumes no liability for errors or omissions in the Software Product " & _
        "(Geek in a box), documentation, Forum Boards, Blog, or any other information avail" & _
        "able from this Web Site (elvenex.com). ", "1.16. No advice or information, express or implied obtained from the Forum Boards o" & _
        "r Web Site of ElveNex® (elvenex.com) shall create any warranty, express or impl" & _
        "ied, for the Software Product (Geek in a box). ", "2.0. ENTIRE AGREEMENT", "2.1. This End User License Agreement contains the entire agreement among the partie" & _
        "s concerning its subject matter, and it replaces all other agreements among them, " & _
        "whether written or oral, concerning this subject matter. Any representation, promi" & _
        "se, or condition in connection with any item contained in this End User License Ag" & _
        "reement which is not incorporated in this End User License Agreement shall not be " & _
        "binding upon ElveNex®. No modification, renewal, or extension of this End User Li" & _
        "cense Agreement shall be binding upon ElveNex® unless made in writing and signed " & _
        "by the manager of ElveNex®.", "3.0. GOVERNING LAW", "3.1. This End User License Agreement shall be governed by and construed in complia" & _
        "nce with the domestic laws of the State of North Carolina without giving effect to " & _
        "any choice-of-law or conflict-of-law provision or rule (whether of the State of No" & _
        "rth Carolina or of any other jurisdiction) that would cause the application of the" & _
        " laws of any jurisdiction except the State of North Carolina. Any application of a" & _
        "ny applicable Federal law shall be done in such a way as to give full weight to th" & _
        "e law of the State of North Carolina to the fullest extent possible. The forum for" & _
        " the resolution of any dispute arising from this End User License Agreement shall " & _
        "be the courts of North Carolina.", "4.0. INDEMINIFICATION", "4.1. You agree to indemnify ElveNex® for any and all losses, including but not lim" & _
        "ited to lost profits or attorney fees, ElveNex® may suffer due to any purposeful " & _
        "conduct on your part in material breach of any of the terms and conditions set out" & _
        " in this End User License Agreement that causes a loss or legal problem for ElveNex" & _
        "® or due to any conduct on your part that you should have known would be in mate" & _
        "rial breach of any of the terms and conditions set out in this End User License Ag" & _
        "reement that causes a loss or legal problem for ElveNex®.", "5.0. SIGNATURES AND DATES", "5.1. In witness of their acceptance of the above terms and conditions of this End Use" & _
        "r License Agreement, the parties, by themselves or by their duly authorized repres" & _
        "entatives, have AGREED TO BE BOUND by all of the terms and conditions of this END " & _
        "USER LICENSE AGREEMENT by pressing the ""I ACCEPT"" BUTTON at the bottom of this End" & _
        " User License Agreement. No further signature is required in order to be bound by " & _
        "all the terms and conditions of this End User License Agreement.", "DISCLAIMER OF LIABILITY", "The Software Products (Geek in a box) purchased, downloaded, installed and used fro" & _
        "m ElveNex® Web Site (ELVENEX.COM) is provided, ""As Is"", ""As Available"", and all w" & _
        "arranties, express or implied, are disclaimed, including but not limited to the di" & _
        "sclaimer of any implied warranties of fitness for a particular purpose. The inform" & _
        "ation herein may contain bugs, errors, problems, or other limitations. ElveNex® a" & _
        "ssumes no liability for any errors and omissions on this Web Site (ELVENEX.COM) o" & _
        "r within the Software Products (Geek in a boxs).", "In no event shall ElveNex® be liable to you or any third parties for any indirect, " & _
        "special, incidental, punitive, cover, or consequential damages, including but not " & _
        "limited to, damages for loss of business, loss of business profits, business inter" & _
        "ruption, or loss of business information, arising out of use or inability to use th" & _
        "e Software Products (Geek in a boxs) and based on any theory of liability includin" & _
        "g but not limited to breach of warranty.", "You expressly acknowledge and agree that use of the Software Products (Geek in a bo" & _
        "xs) is at your own risk and with agreement that you are solely responsible for any" & _
        " damage to your computer system or loss of data. No advice or information received" & _
        " or obtained from this Web Site (ELVENEX.COM), documentation, Forum Boards, or Bl" & _
        "og shall create any warranty for the Software Products (Geek in a boxs).", "This Disclaimer of Liability shall be governed by and construed in compliance with " & _
        "the domestic laws of the State of North Carolina without giving effect to any choi" & _
        "ce-of-law or conflict-of-law provision or rule (whether of the State of North Caro" & _
        "lina or of any other jurisdiction) that would cause the application of the laws of" & _
        " any jurisdiction except the State of North Carolina. Any application of any appli" & _
        "cable Federal law shall be done in such a way as to give full weight to the law of" & _
        " the State of North Carolina to the fullest extent possible. The forum for the reso" & _
        "lution of any dispute arising from this Disclaimer of Liability shall be the court" & _
        "s of North Carolina.", "In witness of their acceptance of the above terms and conditions of this Disclaimer of " & _
        "Liability, the parties, by themselves or by their duly authorized representatives," & _
        " have AGREED TO BE BOUND by all of the terms and conditions of this DISCLAIMER OF " & _
        "LIABILITY by pressing the ""I ACCEPT"" BUTTON at the bottom of this Disclaimer of Liab" & _
        "ility. No further signature is required in order to be bound by all of the terms a" & _
        "nd conditions of this Disclaimer of Liability."})
        Me.ListBox1.Location = New System.Drawing.Point(18, 128)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(768, 355)
        Me.ListBox1.TabIndex = 5
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Black
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(56, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(168, 128)
        Me.PictureBox4.TabIndex = 172
        Me.PictureBox4.TabStop = False
        '
        'useagree
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(812, 612)
        Me.Name = "useagree"
        Me.Text = "Geek In A Box - XP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
