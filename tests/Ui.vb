Imports System.Collections.Generic
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports DorviRia

''' <summary>
''' Runs a test on a UI thread of its own, so that the program's default form instances (My.Forms,
''' one set per thread) are new for each test, and gives the test the program's main window.
''' </summary>
Friend Module Ui

    Sub OnUiThread(body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         For Each open As Form In OpenForms()
                                             open.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("the UI thread did not finish")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The pad's power-on state in Module1, then the main window as the program opens it.</summary>
    Function ShowMain(mode As Integer, Optional startupQuery As Boolean = False) As frmMain
        Module1.intMode = mode
        Module1.intSegs = 32
        Module1.intWait = 500
        Module1.intTRMC = 40
        Module1.intStartUpQueryCount = 0
        Module1.intLastSliderKeyCode = 0
        Dim main As frmMain = Global.DorviRia.My.Forms.frmMain
        main.Show()
        If Not startupQuery Then main.tmrStartup.Enabled = False
        main.Activate()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>A copy, as closing a form changes Application.OpenForms.</summary>
    Function OpenForms() As Form()
        Return Application.OpenForms.Cast(Of Form)().ToArray()
    End Function

    ''' <summary>Raises an event through the control's own protected On... method.</summary>
    Sub Raise(target As Object, onMethod As String, args As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    Sub KeyDown(main As frmMain, key As Keys)
        Raise(main, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Sub KeyUp(main As frmMain, key As Keys)
        Raise(main, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    Sub Tick(timer As System.Windows.Forms.Timer)
        Raise(timer, "OnTick", EventArgs.Empty)
    End Sub

    ''' <summary>Pumps messages until done is true or the time runs out.</summary>
    Function PumpUntil(done As Func(Of Boolean), milliseconds As Integer) As Boolean
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until done()
            If clock.ElapsedMilliseconds > milliseconds Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

End Module

''' <summary>
''' While it runs on the UI thread, closes every message box that opens, keeping "caption: text",
''' and hands each other dialog that opens to the test, once.
''' </summary>
Friend Class DialogWatcher
    Implements IDisposable

    Private Shared ReadOnly MessageBoxType As Type = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
    Private Shared ReadOnly MessageText As FieldInfo = MessageBoxType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly onDialog As Action(Of Form)
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents clock As New System.Windows.Forms.Timer With {.Interval = 100}

    Sub New(Optional onDialog As Action(Of Form) = Nothing)
        Me.onDialog = onDialog
        clock.Start()
    End Sub

    Private Sub clock_Tick(sender As Object, e As EventArgs) Handles clock.Tick
        For Each open As Form In OpenForms()
            If open.GetType() Is MessageBoxType Then
                If seen.Add(open) Then Messages.Add(open.Text & ": " & CStr(MessageText.GetValue(open)))
                open.Close()
            ElseIf open.Modal AndAlso onDialog IsNot Nothing AndAlso seen.Add(open) Then
                Dim dialog As Form = open
                open.BeginInvoke(Sub() onDialog(dialog))
            End If
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        clock.Dispose()
    End Sub

End Class
