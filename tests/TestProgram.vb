Imports System.Threading
''' <summary>
''' Starts the program once for the whole test run, through its own Sub Main, on a UI thread of its
''' own (a second start: the first-run wizard is done, unless FirstRun is set), and runs each test's
''' steps on that thread, where the program's default form instances live. An error box that
''' RuntimeError opens is recorded in Errors and closed, so that no test waits on it.
''' </summary>
Module TestProgram
    Public ReadOnly Errors As New List(Of String)
    ''' <summary>
    ''' Starts as a first run: [Ohio] First stays as the data folder has it, and Start waits for
    ''' Main's message loop, since the main window shows only after the profile wizard.
    ''' </summary>
    Public FirstRun As Boolean
    Private oUiThread As Thread
    Private oInvoker As Control
    Private ReadOnly oReady As New ManualResetEvent(False)

    ''' <summary>The program's default form instances, as the program's own code reaches them.</summary>
    Public ReadOnly Property Forms As daltavo.My.MyProject.MyForms
        Get
            Return daltavo.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property MainWindow As daltavo.Mouse
        Get
            Return daltavo.My.MyProject.Forms.Mouse
        End Get
    End Property

    Public ReadOnly Property WinApiLog As String
        Get
            Return Environment.GetEnvironmentVariable("WINAPI_STANDIN_LOG")
        End Get
    End Property

    Public Sub Start()
        SyncLock Errors
            If oUiThread IsNot Nothing Then Return
            oUiThread = New Thread(AddressOf RunProgram)
            oUiThread.SetApartmentState(ApartmentState.STA)
            oUiThread.IsBackground = True
            oUiThread.Start()
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf EndProgram
        End SyncLock
        oReady.WaitOne()
        Dim dtUntil As Date = Now.AddSeconds(60)
        Do Until OnUi(Function() (MainWindow.Visible Or (FirstRun And Application.MessageLoop)) And Not Application.OpenForms.OfType(Of daltavo.frmProgressBar2).Any()) Or Now > dtUntil
            Thread.Sleep(200)
        Loop
    End Sub

    Private Sub RunProgram()
        oInvoker = New Control()
        Dim hHandle As IntPtr = oInvoker.Handle
        Dim oWatch As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler oWatch.Tick, AddressOf CloseErrorBoxes
        oWatch.Start()
        dataFilesLoc = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\daltavo"
        If Not FirstRun Then Utilities.writeINI("Ohio", "First", "1")
        oReady.Set()
        Utilities.Main()
    End Sub

    ''' <summary>Ends the program's message loop, so that Main returns before the runner exits.</summary>
    Friend Sub EndProgram(ByVal sender As Object, ByVal e As EventArgs)
        ' The tray icon goes first: under Mono its finalizer fails once the display is closed.
        oInvoker.Invoke(Sub() MainWindow.NotifyIcon1.Dispose())
        oInvoker.BeginInvoke(New Action(AddressOf Application.ExitThread))
        oUiThread.Join(10000)
    End Sub

    Private Sub CloseErrorBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If oForm.Text = "AN ERROR OCCURRED" Then
                Dim sText As String = String.Join(" | ", oForm.Controls.Cast(Of Control).Select(Function(c) c.Text))
                SyncLock Errors
                    Errors.Add(sText)
                End SyncLock
                Console.Error.WriteLine("RuntimeError: " & sText)
                oForm.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs a step on the program's UI thread.</summary>
    Public Sub OnUi(ByVal oStep As Action)
        Start()
        oInvoker.Invoke(oStep)
    End Sub

    Public Function OnUi(Of T)(ByVal oStep As Func(Of T)) As T
        oReady.WaitOne()
        Return CType(oInvoker.Invoke(oStep), T)
    End Function

    ''' <summary>Says a phrase to the recognizer, as a typed line does.</summary>
    Public Sub Say(ByVal sPhrase As String)
        OnUi(Sub() MainWindow.rc.Hear(sPhrase))
        Application.DoEvents()
    End Sub

    ''' <summary>Raises a control's event (e.g. OnDoubleClick), so the program's handler runs.</summary>
    Public Sub Raise(ByVal oControl As Control, ByVal sMethod As String)
        GetType(Control).GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Runs a step that reports errors on purpose; gives the number of error boxes it opened, which leave Errors.</summary>
    Public Function ErrorsDuring(ByVal oStep As Action) As Integer
        Dim iBefore As Integer = Errors.Count
        Try
            oStep()
        Finally
            SyncLock Errors
                ErrorsDuring = Errors.Count - iBefore
                Errors.RemoveRange(iBefore, ErrorsDuring)
            End SyncLock
        End Try
    End Function

    ''' <summary>The lines the Windows-DLL stand-in printed while the step ran.</summary>
    Public Function WinApiLines(ByVal oStep As Action) As String
        Dim iStart As Long = If(File.Exists(WinApiLog), New FileInfo(WinApiLog).Length, 0)
        oStep()
        If Not File.Exists(WinApiLog) Then Return ""
        Using oStream As New FileStream(WinApiLog, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            oStream.Seek(iStart, SeekOrigin.Begin)
            Return New StreamReader(oStream).ReadToEnd()
        End Using
    End Function
End Module
