' Two button handlers on Form1 share one registry value, timesrun under
' HKEY_LOCAL_MACHINE\Software\geb1, and use it as a step counter that decides which form opens.
' Each click opens or creates the key, reads the value, and checks it against an ordered chain of
' fields: a1, a, b, c, d, ee, ff, g through z, aa, bb, cc and dd. On the first match the handler
' writes the next field in the chain back to the registry, shows a new tool form (colsch for
' Button48, diskclean for Button49) and hides Form1. When the value matches dd nothing is written
' and an order form opens instead, so every later click lands on that same branch. Because both
' handlers advance the same value, clicks on either button count toward one shared chain.
Imports Microsoft.Win32


Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Opens the colsch form while the stored step is anywhere from a1 to cc, moving the step
    ''' forward by one each time. Once the step reaches dd, it opens the order form instead. The
    ''' comparisons run from the top of the nested If chain down, and the first match wins. If the
    ''' fields hold repeated values, an earlier branch hides every later branch that has the same
    ''' value. If the value matches none of the fields, the handler falls through every Else and
    ''' makes no change at all.
    ''' </summary>
    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        ' A new colsch instance is built on every click, even on the dd path and the no-match path
        ' where it is never shown. Every branch that shows it therefore shows a fresh form, not
        ' one reused from an earlier click.
        Dim colsch_form As New colsch
        Dim the_key1 As Microsoft.Win32.RegistryKey
        Dim the_key2 As Microsoft.Win32.RegistryKey
        ' This is built up front alongside colsch_form, but only the dd branch ever shows it.
        Dim orderform As New order


        ' The key is opened with writable set to True because SetValue and CreateSubKey both write
        ' under it. Writing under HKEY_LOCAL_MACHINE needs rights to that hive, and OpenSubKey
        ' throws when those rights are missing. Nothing in this handler catches that exception, so
        ' it propagates out of the click event.
        the_key1 = Registry.LocalMachine.OpenSubKey("Software", True)
        ' CreateSubKey returns the existing geb1 key if there is one, or creates it. Either way it
        ' returns a writable handle, so the first click on a machine with no geb1 key still
        ' reaches the read below.
        the_key2 = the_key1.CreateSubKey("geb1")
        ' This makes a subkey named timesrun under geb1. The registry keeps subkey names and value
        ' names apart, so this subkey does not hold or affect the timesrun value that GetValue
        ' reads and SetValue writes next. The return value is discarded.
        the_key2.CreateSubKey("timesrun")

        ' temp is an Object because GetValue returns the stored data boxed. Its runtime type is
        ' whatever the last SetValue stored, for example an Integer for a DWORD value or a String
        ' for a string value.
        Dim temp As Object
        ' This reads the step left by the previous click on either button. Button49 reads and
        ' writes the same name under the same key, so the two buttons advance one shared counter
        ' and not two separate ones.
        temp = the_key2.GetValue("timesrun")

        ' Comparing Object operands with = is late bound, so it needs Option Strict Off. The
        ' Visual Basic runtime picks the comparison from the runtime types of temp and a1. This is
        ' the entry point of the chain: a stored value equal to a1 is treated as the starting
        ' step.
        If temp = a1 Then
            ' The step is written back before any form is shown. The new value is then persisted
            ' even if showing the form fails. It also means the next click, on either button,
            ' matches the a branch instead of this one.
            the_key2.SetValue("timesrun", a)

            ' Show is modeless, so the handler keeps running and reaches Me.Hide right after. The
            ' two forms are not linked as owner and owned, so colsch_form does not close when
            ' Form1 hides.
            colsch_form.Show()


            ' Hide keeps the Form1 instance and its state alive rather than disposing it. When
            ' Form1 is the form passed to Application.Run, closing it would end the message loop,
            ' whereas hiding it does not.
            Me.Hide()
        Else
            ' This is the second step. Worked example: a first click finds a1 and stores a. A
            ' second click fails the a1 test, matches here, stores b and opens colsch again.
            If temp = a Then
                ' Each branch stores the field that the next branch down tests for. That
                ' one-step-ahead pairing is what makes successive clicks walk the chain in order;
                ' breaking the pairing anywhere would skip steps or loop.
                the_key2.SetValue("timesrun", b)

                colsch_form.Show()

                Me.Hide()
            Else
                If temp = b Then
                    the_key2.SetValue("timesrun", c)

                    colsch_form.Show()

                    Me.Hide()
                Else
                    If temp = c Then
                        the_key2.SetValue("timesrun", d)

                        colsch_form.Show()

                        Me.Hide()
                    Else
                        ' The chain leaves alphabetical naming here: after d it stores ee, and the
                        ' next test is against ee, not e. Any new step inserted here has to keep
                        ' the tested field and the stored field paired the same way.
                        If temp = d Then
                            the_key2.SetValue("timesrun", ee)

                            colsch_form.Show()

                            Me.Hide()
                        Else
                            ' The ee branch stores ff, and the ff branch below then stores g,
                            ' returning to single-letter fields. Counting from a1, this is the
                            ' sixth transition, so a value that started at a1 reaches here after
                            ' five earlier clicks.
                            If temp = ee Then
                                the_key2.SetValue("timesrun", ff)

                                colsch_form.Show()

                                Me.Hide()
                            Else
                                ' Renaming or reusing ff elsewhere would break both this test and
                                ' the write in the branch above, because the two must refer to the
                                ' same value.
                                If temp = ff Then
                                    the_key2.SetValue("timesrun", g)

                                    colsch_form.Show()

                                    Me.Hide()
                                Else
                                    If temp = g Then
                                        the_key2.SetValue("timesrun", h)

                                        colsch_form.Show()

                                        Me.Hide()
                                    Else
                                        If temp = h Then
                                            the_key2.SetValue("timesrun", i)

                                            colsch_form.Show()

                                            Me.Hide()
                                        Else
                                            If temp = i Then
                                                the_key2.SetValue("timesrun", j)

                                                colsch_form.Show()

                                                Me.Hide()
                                            Else
                                                If temp = j Then
                                                    the_key2.SetValue("timesrun", k)

                                                    colsch_form.Show()

                                                    Me.Hide()
                                                Else
                                                    If temp = k Then
                                                        the_key2.SetValue("timesrun", l)

                                                        colsch_form.Show()

                                                        Me.Hide()
                                                    Else
                                                        If temp = l Then
                                                            the_key2.SetValue("timesrun", m)

                                                            colsch_form.Show()

                                                            Me.Hide()
                                                        Else
                                                            If temp = m Then
                                                                the_key2.SetValue("timesrun", n)

                                                                colsch_form.Show()

                                                                Me.Hide()
                                                            Else
                                                                If temp = n Then
                                                                    the_key2.SetValue("timesrun", o)

                                                                    colsch_form.Show()

                                                                    Me.Hide()
                                                                Else
                                                                    ' Worked count: a1 to a is transition 1, and o to p
                                                                    ' is transition 15. So after fourteen clicks from
                                                                    ' the starting step, across both buttons, the stored
                                                                    ' value equals o and this branch runs.
                                                                    If temp = o Then
                                                                        the_key2.SetValue("timesrun", p)

                                                                        colsch_form.Show()

                                                                        Me.Hide()
                                                                    Else
                                                                        If temp = p Then
                                                                            the_key2.SetValue("timesrun", q)

                                                                            colsch_form.Show()

                                                                            Me.Hide()
                                                                        Else
                                                                            If temp = q Then
                                                                                the_key2.SetValue("timesrun", r)

                                                                                colsch_form.Show()

                                                                                Me.Hide()
                                                                            Else
                                                                                If temp = r Then
                                                                                    the_key2.SetValue("timesrun", s)

                                                                                    colsch_form.Show()

                                                                                    Me.Hide()
                                                                                Else
                                                                                    If temp = s Then
                                                                                        the_key2.SetValue("timesrun", t)

                                                                                        colsch_form.Show()

                                                                                        Me.Hide()
                                                                                    Else
                                                                                        If temp = t Then
                                                                                            the_key2.SetValue("timesrun", u)

                                                                                            colsch_form.Show()

                                                                                            Me.Hide()
                                                                                        Else
                                                                                            If temp = u Then
                                                                                                the_key2.SetValue("timesrun", v)

                                                                                                colsch_form.Show()

                                                                                                Me.Hide()
                                                                                            Else
                                                                                                If temp = v Then
                                                                                                    the_key2.SetValue("timesrun", w)

                                                                                                    colsch_form.Show()

                                                                                                    Me.Hide()
                                                                                                Else
                                                                                                    If temp = w Then
                                                                                                        the_key2.SetValue("timesrun", x)

                                                                                                        colsch_form.Show()

                                                                                                        Me.Hide()
                                                                                                    Else
                                                                                                        If temp = x Then
                                                                                                            the_key2.SetValue("timesrun", y)

                                                                                                            colsch_form.Show()

                                                                                                            Me.Hide()
                                                                                                        Else
                                                                                                            If temp = y Then
                                                                                                                the_key2.SetValue("timesrun", z)

                                                                                                                colsch_form.Show()

                                                                                                                Me.Hide()
                                                                                                            Else
                                                                                                                ' The chain switches to doubled names a second time:
                                                                                                                ' z stores aa, then aa, bb and cc follow. This is
                                                                                                                ' transition 27 counted from a1, assuming every
                                                                                                                ' field holds a distinct value.
                                                                                                                If temp = z Then
                                                                                                                    the_key2.SetValue("timesrun", aa)

                                                                                                                    colsch_form.Show()

                                                                                                                    Me.Hide()
                                                                                                                Else
                                                                                                                    If temp = aa Then
                                                                                                                        the_key2.SetValue("timesrun", bb)

                                                                                                                        colsch_form.Show()

                                                                                                                        Me.Hide()
                                                                                                                    Else
                                                                                                                        If temp = bb Then
                                                                                                                            the_key2.SetValue("timesrun", cc)

                                                                                                                            colsch_form.Show()

                                                                                                                            Me.Hide()
                                                                                                                        Else
                                                                                                                            ' This is the last branch that advances the counter.
                                                                                                                            ' It stores dd, the terminal step. With distinct
                                                                                                                            ' field values, thirty clicks starting from a1 open
                                                                                                                            ' tool forms, and the thirty-first reaches the dd
                                                                                                                            ' branch.
                                                                                                                            If temp = cc Then
                                                                                                                                the_key2.SetValue("timesrun", dd)

                                                                                                                                colsch_form.Show()

                                                                                                                                Me.Hide()
                                                                                                                            Else
                                                                                                                                ' The dd branch does not call SetValue, so the
                                                                                                                                ' stored value stays equal to dd. From this point
                                                                                                                                ' on, every click on Button48 lands here.
                                                                                                                                If temp = dd Then

                                                                                                                                    ' This is the only place orderform is shown;
                                                                                                                                    ' colsch_form is created but never displayed on this
                                                                                                                                    ' path.
                                                                                                                                    orderform.Show()

                                                                                                                                    ' Here Form1 is hidden after the order form opens,
                                                                                                                                    ' the same way as on the colsch path. Button49's dd
                                                                                                                                    ' branch differs on this point.
                                                                                                                                    Me.Hide()
                                                                                                                                End If
                                                                                                                            End If

                                                                                                                        End If

                                                                                                                    End If

                                                                                                                End If

                                                                                                            End If

                                                                                                        End If

                                                                                                    End If

                                                                                                End If
                                                                                            End If

                                                                                        End If

                                                                                    End If

                                                                                End If

                                                                            End If

                                                                        End If

                                                                    End If

                                                                End If

                                                            End If

                                                        End If

                                                    End If

                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' Follows the same steps as Button48_Click with diskclean in place of colsch: it reads
    ''' timesrun, advances it by one field, and opens the disk cleanup form until dd is reached. It
    ''' reads and writes the same registry value, so a step taken here is seen by Button48 and the
    ''' reverse.
    ''' </summary>
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        ' Built on every click, like colsch_form in the other handler, and shown only by the
        ' branches from a1 to cc.
        Dim clean_form As New diskclean
        Dim the_key1 As Microsoft.Win32.RegistryKey
        Dim the_key2 As Microsoft.Win32.RegistryKey
        ' Only the dd branch at the end of this handler uses this instance.
        Dim orderform As New order
        ' This opens HKEY_LOCAL_MACHINE\Software for writing, the same as Button48, and throws out
        ' of the handler when that access is refused.
        the_key1 = Registry.LocalMachine.OpenSubKey("Software", True)
        ' This opens or creates the same geb1 key as Button48. Both handlers must name exactly
        ' this key for them to share one counter.
        the_key2 = the_key1.CreateSubKey("geb1")
        ' Like the line in Button48, this creates a subkey that has nothing to do with the
        ' timesrun value read below.
        the_key2.CreateSubKey("timesrun")
        Dim temp As Object



        ' This fetches the shared step. If the last write came from Button48, this handler
        ' continues from that step rather than starting over.
        temp = the_key2.GetValue("timesrun")

        ' The same ordered, first-match-wins comparison as Button48 starts here. The two chains
        ' have to list the fields in the same order and pairing, or alternating clicks between the
        ' buttons would step the value differently.
        If temp = a1 Then
            ' The value written here is the same one Button48's a1 branch would write. Example:
            ' one click on Button48 from a1 stores a; a following click on Button49 then matches
            ' the a branch and stores b.
            the_key2.SetValue("timesrun", a)

            ' A modeless Show, so the hide below runs at once, leaving the cleanup form as the
            ' visible window.
            clean_form.Show()


            ' Form1 is kept alive, not closed, for the same reason as in Button48.
            Me.Hide()
        Else
            If temp = a Then
                the_key2.SetValue("timesrun", b)

                clean_form.Show()

                Me.Hide()
            Else
                If temp = b Then
                    the_key2.SetValue("timesrun", c)

                    clean_form.Show()

                    Me.Hide()
                Else
                    If temp = c Then
                        the_key2.SetValue("timesrun", d)

                        clean_form.Show()

                        Me.Hide()
                    Else
                        ' The same d to ee switch as in Button48. The stored field must match
                        ' exactly what the next branch tests, or this handler and Button48 would
                        ' disagree on the following step.
                        If temp = d Then
                            the_key2.SetValue("timesrun", ee)

                            clean_form.Show()

                            Me.Hide()
                        Else
                            If temp = ee Then
                                the_key2.SetValue("timesrun", ff)

                                clean_form.Show()

                                Me.Hide()
                            Else
                                If temp = ff Then
                                    the_key2.SetValue("timesrun", g)

                                    clean_form.Show()

                                    Me.Hide()
                                Else
                                    If temp = g Then
                                        the_key2.SetValue("timesrun", h)

                                        clean_form.Show()

                                        Me.Hide()
                                    Else
                                        If temp = h Then
                                            the_key2.SetValue("timesrun", i)

                                            clean_form.Show()

                                            Me.Hide()
                                        Else
                                            If temp = i Then
                                                the_key2.SetValue("timesrun", j)

                                                clean_form.Show()

                                                Me.Hide()
                                            Else
                                                If temp = j Then
                                                    the_key2.SetValue("timesrun", k)

                                                    clean_form.Show()

                                                    Me.Hide()
                                                Else
                                                    If temp = k Then
                                                        the_key2.SetValue("timesrun", l)

                                                        clean_form.Show()

                                                        Me.Hide()
                                                    Else
                                                        If temp = l Then
                                                            the_key2.SetValue("timesrun", m)

                                                            clean_form.Show()

                                                            Me.Hide()
                                                        Else
                                                            If temp = m Then
                                                                the_key2.SetValue("timesrun", n)

                                                                clean_form.Show()

                                                                Me.Hide()
                                                            Else
                                                                ' Worked count: n to o is transition 14 from a1. A
                                                                ' value that began at a1 gets here after thirteen
                                                                ' earlier clicks, split in any way between the two
                                                                ' buttons.
                                                                If temp = n Then
                                                                    the_key2.SetValue("timesrun", o)

                                                                    clean_form.Show()

                                                                    Me.Hide()
                                                                Else
                                                                    If temp = o Then
                                                                        the_key2.SetValue("timesrun", p)

                                                                        clean_form.Show()

                                                                        Me.Hide()
                                                                    Else
                                                                        If temp = p Then
                                                                            the_key2.SetValue("timesrun", q)

                                                                            clean_form.Show()

                                                                            Me.Hide()
                                                                        Else
                                                                            If temp = q Then
                                                                                the_key2.SetValue("timesrun", r)

                                                                                clean_form.Show()

                                                                                Me.Hide()
                                                                            Else
                                                                                If temp = r Then
                                                                                    the_key2.SetValue("timesrun", s)

                                                                                    clean_form.Show()

                                                                                    Me.Hide()
                                                                                Else
                                                                                    If temp = s Then
                                                                                        the_key2.SetValue("timesrun", t)

                                                                                        clean_form.Show()

                                                                                        Me.Hide()
                                                                                    Else
                                                                                        If temp = t Then
                                                                                            the_key2.SetValue("timesrun", u)

                                                                                            clean_form.Show()

                                                                                            Me.Hide()
                                                                                        Else
                                                                                            If temp = u Then
                                                                                                the_key2.SetValue("timesrun", v)

                                                                                                clean_form.Show()

                                                                                                Me.Hide()
                                                                                            Else
                                                                                                If temp = v Then
                                                                                                    the_key2.SetValue("timesrun", w)

                                                                                                    clean_form.Show()

                                                                                                    Me.Hide()
                                                                                                Else
                                                                                                    If temp = w Then
                                                                                                        the_key2.SetValue("timesrun", x)

                                                                                                        clean_form.Show()

                                                                                                        Me.Hide()
                                                                                                    Else
                                                                                                        If temp = x Then
                                                                                                            the_key2.SetValue("timesrun", y)

                                                                                                            clean_form.Show()

                                                                                                            Me.Hide()
                                                                                                        Else
                                                                                                            If temp = y Then
                                                                                                                the_key2.SetValue("timesrun", z)

                                                                                                                clean_form.Show()

                                                                                                                Me.Hide()
                                                                                                            Else
                                                                                                                ' z stores aa here, the second point where the chain
                                                                                                                ' moves to doubled field names. Both handlers must
                                                                                                                ' keep this step identical.
                                                                                                                If temp = z Then
                                                                                                                    the_key2.SetValue("timesrun", aa)

                                                                                                                    clean_form.Show()

                                                                                                                    Me.Hide()
                                                                                                                Else
                                                                                                                    If temp = aa Then
                                                                                                                        the_key2.SetValue("timesrun", bb)

                                                                                                                        clean_form.Show()

                                                                                                                        Me.Hide()
                                                                                                                    Else
                                                                                                                        If temp = bb Then
                                                                                                                            the_key2.SetValue("timesrun", cc)

                                                                                                                            clean_form.Show()

                                                                                                                            Me.Hide()
                                                                                                                        Else
                                                                                                                            ' This is the last advancing branch. Storing dd
                                                                                                                            ' means the next click on either button takes the
                                                                                                                            ' terminal branch.
                                                                                                                            If temp = cc Then
                                                                                                                                the_key2.SetValue("timesrun", dd)

                                                                                                                                clean_form.Show()

                                                                                                                                Me.Hide()
                                                                                                                            Else
                                                                                                                                ' This is terminal, as in Button48: no SetValue
                                                                                                                                ' runs, so the value stays equal to dd, and every
                                                                                                                                ' later click on either button keeps reaching the
                                                                                                                                ' order branch.
                                                                                                                                If temp = dd Then

                                                                                                                                    ' Only the order form is shown here. There is no
                                                                                                                                    ' Me.Hide on this path, so Form1 stays visible next
                                                                                                                                    ' to it. In Button48's dd branch, Form1 is hidden.
                                                                                                                                    orderform.Show()

                                                                                                                                End If
                                                                                                                            End If

                                                                                                                        End If

                                                                                                                    End If

                                                                                                                End If

                                                                                                            End If

                                                                                                        End If

                                                                                                    End If

                                                                                                End If
                                                                                            End If

                                                                                        End If

                                                                                    End If

                                                                                End If

                                                                            End If

                                                                        End If

                                                                    End If

                                                                End If

                                                            End If

                                                        End If

                                                    End If

                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        End If


    End Sub


End Class
