Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

' Runs the game's forms on one thread with a message loop, as the program does, and answers the
' modal dialogs they open: first with the test's own answer, else as a player who goes on would.
Friend Module Ui
    ' The text of each message box answered during the last Run.
    Public ReadOnly Messages As New List(Of String)
    ' The outcomes that the last events of the hour listed, and the log of each encounter played.
    Public Outcomes As String
    Public ReadOnly Logs As New List(Of String)
    Private Answer As Func(Of Form, Boolean)
    Private ReadOnly Pump As Control = StartPump()

    Public ReadOnly Property Forms As Global.Zafehouse.My.MyProject.MyForms
        Get
            Return Global.Zafehouse.My.MyProject.Forms
        End Get
    End Property

    Private Function StartPump() As Control
        Dim made As Control = Nothing
        Dim failure As Exception = Nothing
        Dim ready As New ManualResetEventSlim
        Dim loopThread As New Thread(
            Sub()
                Try
                    made = New Control
                    Dim handle As IntPtr = made.Handle
                    Dim ticker As New System.Windows.Forms.Timer With {.Interval = 20}
                    AddHandler ticker.Tick, AddressOf Tick
                    ticker.Start()
                Catch ex As Exception
                    failure = ex
                End Try
                ready.Set()
                Do While failure Is Nothing
                    Application.Run()
                Loop
            End Sub)
        loopThread.SetApartmentState(ApartmentState.STA)
        loopThread.IsBackground = True
        loopThread.Start()
        ready.Wait()
        If failure IsNot Nothing Then Throw New InvalidOperationException("The forms' thread could not start.", failure)
        PointAtNoSite()
        Return made
    End Function

    ' Runs body on the forms' thread; answer handles the dialogs it wants to (returning True).
    Public Sub Run(ByVal body As Action, Optional ByVal answer As Func(Of Form, Boolean) = Nothing)
        Dim failure As Exception = Nothing
        Dim finished As New ManualResetEventSlim
        Ui.Answer = If(answer, Function(dialog) False)
        Messages.Clear()
        Logs.Clear()
        Outcomes = Nothing
        Pump.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                End Try
                Ui.Answer = Nothing
                finished.Set()
            End Sub))
        If Not finished.Wait(60000) Then Throw New TimeoutException("A dialog was left open.")
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    ' A new game: the main window opens after its help screen, as at the program's start.
    Public Sub NewGame()
        Forms.frmMain = Nothing
        Forms.frmEvents = Nothing
        Forms.frmHelp = Nothing
        Game.RND = New Random
        Forms.frmMain.Show()
    End Sub

    Public ReadOnly Property Main As frmMain
        Get
            Return Forms.frmMain
        End Get
    End Property

    Public Function Info(ByVal building As String) As Game.BuildingInfo
        Return DirectCast(Main.pn_Property.Controls(building).Tag, Game.BuildingInfo)
    End Function

    ' Moves survivors from the raiding party into a building, as the game's lists hold them.
    Public Sub MoveInside(ByVal building As String, ByVal ParamArray people As Game.Person())
        Info(building).People.AddRange(people)
        Game.Survivors.RemoveAll(Function(p) people.Contains(p))
    End Sub

    ' Raises a control's event as a key press or a double-click would (handler: OnKeyDown, ...).
    Public Sub Raise(ByVal target As Control, ByVal handler As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    ' Starts the site's stand-in on a free port of this machine and points the game at it.
    Public Function StartSite(ByVal version As String) As HttpListener
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim address As String = "http://127.0.0.1:" & DirectCast(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Zafehouse.My.MySettings.Default("SiteAddress") = address
        Return Global.Site.Site.Start(address & "/", version)
    End Function

    ' Points the game at a port of this machine where nothing answers.
    Public Sub PointAtNoSite()
        Zafehouse.My.MySettings.Default("SiteAddress") = "http://127.0.0.1:1"
    End Sub

    ' Puts the explorer.exe stand-in of stubs/ on PATH; returns the file where it records addresses.
    Public Function UseExplorer() As String
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("EXPLORER_LOG", log)
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ' The address that explorer.exe was asked to open, once it has recorded it.
    Public Function Opened(ByVal log As String) As String
        For wait As Integer = 1 To 50
            If New FileInfo(log).Length > 0 Then Exit For
            Thread.Sleep(100)
        Next
        Return File.ReadAllText(log).Trim()
    End Function

    ' Hands the topmost dialog to the answer; the answer runs from the message loop, so the
    ' dialogs it opens are answered in turn.
    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        If Answer Is Nothing Then Return
        Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If top IsNot Nothing Then
            Pump.BeginInvoke(New MethodInvoker(
                Sub()
                    If Answer IsNot Nothing AndAlso top.Visible AndAlso Not Answer(top) Then Proceed(top)
                End Sub))
        End If
    End Sub

    Private Sub Proceed(ByVal dialog As Form)
        If IsMessageBox(dialog) Then
            Reply(dialog, If(dialog.Controls.Cast(Of Control).Any(Function(c) c.Text = "Yes"), "Yes", "OK"))
        ElseIf TypeOf dialog Is frmHelp Then
            DirectCast(dialog, frmHelp).btn_Done.PerformClick()
        ElseIf TypeOf dialog Is frmEvents Then
            With DirectCast(dialog, frmEvents)
                If .btn_Done.Enabled Then
                    Outcomes = .tb_Results.Text
                    .btn_Done.PerformClick()
                Else
                    .btn_PlayEncounter.PerformClick()
                End If
            End With
        ElseIf TypeOf dialog Is frmEncounter Then
            With DirectCast(dialog, frmEncounter)
                If .btn_Done.Enabled Then
                    Logs.Add(.tb_Log.Text)
                    .btn_Done.PerformClick()
                Else
                    .btn_NextRound.PerformClick()
                End If
            End With
        ElseIf TypeOf dialog Is frmPromote Then
            dialog.Controls.OfType(Of Button).Last(Function(b) b.Enabled).PerformClick()
        ElseIf TypeOf dialog Is frmWinLose Then
            DirectCast(dialog, frmWinLose).btn_Quit.PerformClick()
        End If
    End Sub

    Public Function IsMessageBox(ByVal dialog As Form) As Boolean
        Return dialog.GetType().Name = "MessageBoxForm"
    End Function

    ' Notes a message box's text and clicks its button of that name.
    Public Function Reply(ByVal box As Form, ByVal button As String) As Boolean
        Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
        DirectCast(box.Controls.Cast(Of Control).First(Function(c) c.Text = button), Button).PerformClick()
        Return True
    End Function
End Module

' Every roll comes up the same value, or the nearest one that the roll's range holds.
Friend Class FixedRolls
    Inherits Random

    Private ReadOnly Roll As Integer

    Public Sub New(ByVal roll As Integer)
        Me.Roll = roll
    End Sub

    Public Overrides Function [Next](ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        Return Math.Max(minValue, Math.Min(Roll, maxValue - 1))
    End Function

    Public Overrides Function [Next](ByVal maxValue As Integer) As Integer
        Return [Next](0, maxValue)
    End Function
End Class
