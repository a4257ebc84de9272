' Test helpers: every test body runs on one UI thread; modal dialogs are answered by a timer;
' the forms' private handlers and fields are reached by reflection.
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    Private threadUi As Thread
    Private ReadOnly queueWork As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase

    ''' <summary>Captions and texts of the message boxes answered during the last Run.</summary>
    Public Answered As New List(Of String)

    ''' <summary>Runs a test body on the UI thread; dialogs that open are answered with the given result.</summary>
    Public Sub Run(ByVal body As Action, Optional ByVal answer As DialogResult = DialogResult.OK)
        If threadUi Is Nothing Then
            threadUi = New Thread(Sub()
                                      For Each work As Action In queueWork.GetConsumingEnumerable()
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
                          timerAnswer.Start()
                          Try
                              body()
                          Catch ex As Exception
                              errorCaught = ex
                          End Try
                          timerAnswer.Stop()
                          timerAnswer.Dispose()
                          done.Set()
                      End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI test body did not finish")
        If errorCaught IsNot Nothing Then Throw New Exception(errorCaught.Message, errorCaught)
    End Sub

    Private Sub AnswerDialogs(ByVal answer As DialogResult)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                Dim cText As String = f.Text
                For Each c As Control In f.Controls
                    cText &= "|" & c.Text
                Next
                Answered.Add(cText)
                f.DialogResult = answer
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Calls a (private) method of an object with the given arguments.</summary>
    Public Function Invoke(ByVal target As Object, ByVal cName As String, ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        For Each m As MethodInfo In t.GetMethods(Flags)
            If String.Equals(m.Name, cName, StringComparison.OrdinalIgnoreCase) AndAlso m.GetParameters().Length = args.Length Then
                Try
                    Return m.Invoke(If(TypeOf target Is Type, Nothing, target), args)
                Catch ex As TargetInvocationException
                    Throw ex.InnerException
                End Try
            End If
        Next
        Throw New MissingMethodException(t.Name, cName)
    End Function

    ''' <summary>Reads a (private) field or property of an object or module.</summary>
    Public Function GetValue(ByVal target As Object, ByVal cName As String) As Object
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim o As Object = If(TypeOf target Is Type, Nothing, target)
        Dim fi As FieldInfo = t.GetField(cName, Flags)
        If fi IsNot Nothing Then Return fi.GetValue(o)
        Return t.GetProperty(cName, Flags).GetValue(o, Nothing)
    End Function

    Public Sub SetValue(ByVal target As Object, ByVal cName As String, ByVal value As Object)
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim o As Object = If(TypeOf target Is Type, Nothing, target)
        Dim fi As FieldInfo = t.GetField(cName, Flags)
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

    ''' <summary>Lets pending window messages and timers run.</summary>
    Public Sub Pump(Optional ByVal iMilliseconds As Integer = 100)
        Dim tEnd As DateTime = DateTime.Now.AddMilliseconds(iMilliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < tEnd
    End Sub
End Module
