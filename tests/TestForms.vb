Imports unscanit_7

' Helpers that several test classes share: the program's forms reached as the program
' reaches them, and mouse and modal-window actions a user would take.
Public Module TestForms

    Public Sub MouseDownAt(ByVal ctl As Control, ByVal iX As Integer, ByVal iY As Integer)
        Ui.Invoke(ctl, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, iX, iY, 0))
    End Sub

    ''' <summary>Answers modal windows other than message boxes (InputBox, the program's dialogs) with an own timer.</summary>
    Public Function AnswerModal(ByVal answer As Func(Of Form, Boolean)) As Timer
        Dim timerModal As New Timer With {.Interval = 100}
        AddHandler timerModal.Tick, Sub()
                                        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                            If frm.Modal AndAlso frm.Visible AndAlso Not frm.GetType().Name.Contains("MessageBox") AndAlso answer(frm) Then
                                                timerModal.Stop()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
        timerModal.Start()
        Return timerModal
    End Function

    ''' <summary>
    ''' Starts a timer that closes the program's modal window of the given type once note() returns
    ''' text for it (Nothing = not filled in yet), keeping that text in lNotes.
    ''' </summary>
    Public Function CloseWhenShown(ByVal cTypeName As String, ByVal note As Func(Of Form, String), ByVal lNotes As List(Of String)) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If f.GetType().Name = cTypeName AndAlso f.Visible AndAlso f.Modal Then
                                       Dim cNote As String = note(f)
                                       If cNote IsNot Nothing Then
                                           lNotes.Add(cNote)
                                           f.Close()
                                       End If
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Public Sub CloseGel(ByVal f As formGel)
        Ui.SetValue(MyForms(), "formGel", Nothing)
        f.Dispose()
        iGelNum = 0
    End Sub

    ''' <summary>Mono's X11 driver (internal), whose display connection and X calls the tests reach.</summary>
    Public ReadOnly X11Driver As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")

    ''' <summary>
    ''' Whether a form's window is on screen for the mouse, as the X server and Mono see it: mapped
    ''' with all its parents (not just Visible) and taking input.
    ''' </summary>
    Public Function OnScreenForMouse(ByVal fm As Form) As Boolean
        Dim args() As Object = {Ui.GetValue(X11Driver, "DisplayHandle"), fm.Handle, Activator.CreateInstance(X11Driver.Assembly.GetType("System.Windows.Forms.XWindowAttributes"))}
        Ui.Invoke(X11Driver, "XGetWindowAttributes", args)
        ' map_state: 0 unmapped, 1 unviewable (a parent window is unmapped), 2 viewable.
        Return CInt(Ui.GetValue(args(2), "map_state")) = 2 AndAlso CBool(Ui.Invoke(X11Driver.Assembly.GetType("System.Windows.Forms.XplatUI"), "IsEnabled", fm.Handle))
    End Function

    Public Function MyForms() As Object
        Return Ui.GetValue(GetType(formMain).Assembly.GetType("unscanit_7.My.MyProject"), "Forms")
    End Function

    Public Function AllControls(ByVal ctl As Control) As IEnumerable(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In ctl.Controls
            list.Add(c)
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function

End Module
