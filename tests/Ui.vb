' Test helpers: every test body runs on one UI thread; modal dialogs are answered by a timer;
' the forms' private handlers and fields are reached by reflection.
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    Private threadUi As Thread
    Private queueWork As System.Collections.Concurrent.BlockingCollection(Of Action)
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase

    ''' <summary>Captions and texts of the message boxes answered during the last Run.</summary>
    Public Answered As New List(Of String)

    ''' <summary>Paths typed, one each, into the file dialogs (open or save) that open during Run; Nothing cancels.</summary>
    Public FileAnswers As New Queue(Of String)

    ''' <summary>Runs a test body on the UI thread; dialogs that open are answered with the given result.</summary>
    Public Sub Run(ByVal body As Action, Optional ByVal answer As DialogResult = DialogResult.OK)
        If threadUi Is Nothing Then
            Dim queueThread As New System.Collections.Concurrent.BlockingCollection(Of Action)
            queueWork = queueThread
            threadUi = New Thread(Sub()
                                      For Each work As Action In queueThread.GetConsumingEnumerable()
                                          work()
                                      Next
                                  End Sub)
            threadUi.IsBackground = True
            threadUi.SetApartmentState(ApartmentState.STA)
            threadUi.Start()
        End If
        Dim errorCaught As Exception = Nothing
        Dim done As New ManualResetEventSlim(False)
        queueWork.Add(Sub()
                          Dim timerAnswer As New Windows.Forms.Timer With {.Interval = 50}
                          AddHandler timerAnswer.Tick, Sub() AnswerDialogs(answer)
                          Answered.Clear()
                          ' An exception raised in a window procedure (e.g. painting) fails the test.
                          Dim handlerThread As Threading.ThreadExceptionEventHandler = Sub(sender, e) If errorCaught Is Nothing Then errorCaught = e.Exception
                          AddHandler Application.ThreadException, handlerThread
                          timerAnswer.Start()
                          Try
                              body()
                          Catch ex As Exception
                              errorCaught = ex
                          End Try
                          timerAnswer.Stop()
                          timerAnswer.Dispose()
                          RemoveHandler Application.ThreadException, handlerThread
                          done.Set()
                      End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(90)) Then
            ' The body is stuck (e.g. in a dialog nobody answers): leave that thread and name the open windows.
            threadUi = Nothing
            Dim cOpen As String = ""
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                cOpen &= " [" & f.GetType().Name & ": " & f.Text & "]"
            Next
            Throw New TimeoutException("UI test body did not finish; open windows:" & cOpen & " answered: " & String.Join(" / ", Answered))
        End If
        If errorCaught IsNot Nothing Then Throw New Exception(errorCaught.ToString(), errorCaught)
    End Sub

    Private ReadOnly setAnswering As New HashSet(Of Form)
    Private ReadOnly dictFirstSeen As New Dictionary(Of Form, DateTime)
    Private cTempDir As String

    ''' <summary>A folder of this test run's own for the files tests write and open (the file dialog lists it).</summary>
    Public ReadOnly Property TempDir As String
        Get
            If cTempDir Is Nothing Then
                cTempDir = IO.Path.Combine(IO.Path.GetTempPath(), "unscanit-tests-" & Diagnostics.Process.GetCurrentProcess().Id)
                IO.Directory.CreateDirectory(cTempDir)
            End If
            Return cTempDir
        End Get
    End Property

    ' Each visible dialog is answered once, from its own message loop (BeginInvoke), so that a
    ' dialog opened by the answer is answered in turn.
    Private Sub AnswerDialogs(ByVal answer As DialogResult)
        setAnswering.RemoveWhere(Function(f) Not f.Visible Or f.IsDisposed)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible Or setAnswering.Contains(f) Then Continue For
            If f.GetType().Name = "DialogForm" AndAlso TypeOf GetValue(f, "owner") Is FileDialog Then
                ' Mono's file dialog makes thumbnails on another thread; closing it before they are
                ' made can deadlock, so it is answered only after it has been shown a while.
                If Not dictFirstSeen.ContainsKey(f) Then dictFirstSeen(f) = DateTime.Now
                If (DateTime.Now - dictFirstSeen(f)).TotalMilliseconds < 600 Then Continue For
                dictFirstSeen.Remove(f)
                Dim dlg As FileDialog = CType(GetValue(f, "owner"), FileDialog)
                Dim cPath As String = If(FileAnswers.Count > 0, FileAnswers.Dequeue(), Nothing)
                Answered.Add("FileDialog|" & dlg.Title & "|" & cPath)
                setAnswering.Add(f)
                f.BeginInvoke(New Action(Sub()
                                             If cPath Is Nothing Then
                                                 Invoke(dlg, "OnClickCancelButton", Nothing, EventArgs.Empty)
                                             Else
                                                 CType(GetValue(dlg, "fileNameComboBox"), ComboBox).Text = cPath
                                                 Invoke(dlg, "OnClickOpenSaveButton", Nothing, EventArgs.Empty)
                                             End If
                                         End Sub))
            ElseIf f.GetType().Name.Contains("MessageBox") Then
                Dim cText As String = f.Text
                For Each c As Control In f.Controls
                    cText &= "|" & c.Text
                Next
                Answered.Add(cText)
                setAnswering.Add(f)
                Dim formBox As Form = f
                f.BeginInvoke(New Action(Sub()
                                             formBox.DialogResult = answer
                                             formBox.Close()
                                         End Sub))
            End If
        Next
    End Sub

    ''' <summary>Calls a (private) method of an object with the given arguments.</summary>
    Public Function Invoke(ByVal target As Object, ByVal cName As String, ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        For Each tFind As Type In TypeChain(t)
            For Each m As MethodInfo In tFind.GetMethods(Flags Or BindingFlags.DeclaredOnly)
                If String.Equals(m.Name, cName, StringComparison.OrdinalIgnoreCase) AndAlso m.GetParameters().Length = args.Length Then
                    Try
                        Return m.Invoke(If(TypeOf target Is Type, Nothing, target), args)
                    Catch ex As TargetInvocationException
                        Throw ex.InnerException
                    End Try
                End If
            Next
        Next
        Throw New MissingMethodException(t.Name, cName)
    End Function

    ' A type and its base types: private members of a base class are found only on that class.
    Private Iterator Function TypeChain(ByVal t As Type) As IEnumerable(Of Type)
        Do While t IsNot Nothing
            Yield t
            t = t.BaseType
        Loop
    End Function

    Private Function FindField(ByVal t As Type, ByVal cName As String) As FieldInfo
        For Each tFind As Type In TypeChain(t)
            Dim fi As FieldInfo = tFind.GetField(cName, Flags Or BindingFlags.DeclaredOnly)
            If fi IsNot Nothing Then Return fi
        Next
        Return Nothing
    End Function

    ''' <summary>Reads a (private) field or property of an object or module.</summary>
    Public Function GetValue(ByVal target As Object, ByVal cName As String) As Object
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim o As Object = If(TypeOf target Is Type, Nothing, target)
        Dim fi As FieldInfo = FindField(t, cName)
        If fi IsNot Nothing Then Return fi.GetValue(o)
        Return t.GetProperty(cName, Flags).GetValue(o, Nothing)
    End Function

    Public Sub SetValue(ByVal target As Object, ByVal cName As String, ByVal value As Object)
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim o As Object = If(TypeOf target Is Type, Nothing, target)
        Dim fi As FieldInfo = FindField(t, cName)
        If fi IsNot Nothing Then
            fi.SetValue(o, value)
        Else
            t.GetProperty(cName, Flags).SetValue(o, value, Nothing)
        End If
    End Sub

    ''' <summary>Raises a control's click as the user's click would, through its own handlers.</summary>
    Public Sub Click(ByVal ctl As Object)
        Invoke(ctl, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Starts the main window as the program does, clicking through the splash pages and
    ''' taking the startup page's third choice, once; StartPages holds the titles of the pages passed.</summary>
    Public ReadOnly StartPages As New List(Of String)

    Public Function StartMain() As List(Of String)
        Dim cPages As List(Of String) = StartPages
        Dim f As unscanit_7.formMain = Global.unscanit_7.My.MyProject.Forms.formMain
        If f.Visible Then Return cPages
        Dim timerUser As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler timerUser.Tick,
            Sub()
                Dim fs As unscanit_7.formSplash = Global.unscanit_7.My.MyProject.Forms.m_formSplash
                If fs Is Nothing OrElse Not fs.Visible Then Exit Sub
                For Each ctl As Control In {fs.PictureBoxSplashDemoAnim, fs.PictureBoxSplashDemoPage2, fs.PictureBoxSplashDemoPage3, fs.ButtonSplashStartup3}
                    If ctl.Visible AndAlso ctl.Parent.Visible Then
                        cPages.Add(fs.Text)
                        fs.BeginInvoke(New Action(Sub() Click(ctl)))
                        Exit For
                    End If
                Next
            End Sub
        timerUser.Start()
        f.Show()
        Pump(500)
        timerUser.Stop()
        timerUser.Dispose()
        Return cPages
    End Function

    ''' <summary>Lets pending window messages and timers run.</summary>
    Public Sub Pump(Optional ByVal iMilliseconds As Integer = 100)
        Dim tEnd As DateTime = DateTime.Now.AddMilliseconds(iMilliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < tEnd
    End Sub
End Module
