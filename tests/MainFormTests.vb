Imports System.Threading
Imports ZaldaRix

' Drives the real MainForm as a user would: a timer answers each GetParams dialog and closes each
' message box while the form's own code runs.
Public Class MainFormTests

    Private ReadOnly Answers As New Queue(Of Object())  ' start and years for each dialog, in order
    Private ReadOnly Seen As New List(Of Form)
    Private Dialogs, Messages As Integer
    Private Press As String  ' the button to press once the progress bar has moved

    Private Sub Play(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If TypeOf f Is MainForm Then
                If Press IsNot Nothing AndAlso CType(Find(f, "Progress"), ProgressBar).Value > 0 Then
                    Dim b = CType(Find(f, Press), Button)
                    Press = Nothing
                    b.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))  ' after this tick, so that ticks go on
                End If
            ElseIf Not Seen.Contains(f) Then
                Seen.Add(f)
                If TypeOf f Is GetParams Then
                    Dialogs += 1
                    Dim a = Answers.Dequeue()
                    CType(Find(f, "dtpStart"), DateTimePicker).Value = a(0)
                    CType(Find(f, "nudYears"), NumericUpDown).Value = a(1)
                    CType(Find(f, "btnOK"), Button).PerformClick()
                Else
                    Messages += 1
                    f.Close()
                End If
            End If
        Next
    End Sub

    Private Shared Function Find(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ' Does what the user does, then lets the forms run until done() or three minutes have passed.
    Private Sub Pump(ByVal action As Action, ByVal done As Func(Of Boolean))
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, AddressOf Play
            t.Start()
            action()
            Dim deadline = Now.AddMinutes(3)
            Do Until done() OrElse Now > deadline
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
        End Using
    End Sub

    ' Makes the real MainForm for the steps; its window goes when they end, passed or failed, so that
    ' no later test finds it.
    Private Shared Sub WithMainForm(ByVal steps As Action(Of MainForm))
        Dim main As New MainForm
        Try
            steps(main)
        Finally
            main.Dispose()
            Application.DoEvents()
        End Try
    End Sub

    Private Shared Sub AssertLabels(ByVal f As Form, ByVal elliptical As String, ByVal circular As String, ByVal diff As String)
        Assert.Equal(elliptical, Find(f, "lblTrue").Text)
        Assert.Equal(circular, Find(f, "lblLunar").Text)
        Assert.Equal(diff, Find(f, "lblDiff").Text)
    End Sub

    ' xdotool waits (a minute at most) for a visible window whose text matches, then does the action;
    ' True when the window came.
    Private Shared Function Xdo(ByVal text As String, Optional ByVal action As String = "") As Boolean
        Dim args = "60 xdotool search --sync --onlyvisible --name """ & text & """ " & action
        Using x = Process.Start(New ProcessStartInfo("timeout", args) With {.UseShellExecute = False})
            x.WaitForExit()
            Return x.ExitCode = 0
        End Using
    End Function

    Private Shared Function Click(ByVal text As String) As Boolean
        Return Xdo(text, "mousemove --window %1 5 5 click 1")
    End Function

    ' Runs the built program (not the test runner's shadow copy) in its own process, as its start
    ' command does, for the jobs that End it.
    Private Shared Sub WithProgram(ByVal steps As Action(Of Process))
        Using p = Process.Start(New ProcessStartInfo("mono", """" & New Uri(GetType(MainForm).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False})
            Try
                steps(p)
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    ' Presses the button until the program ends (a click before the window takes input is lost).
    Private Shared Sub AssertEndsCleanly(ByVal p As Process, ByVal button As String)
        For i = 1 To 10
            If Not Click(button) OrElse p.WaitForExit(3000) Then Exit For
        Next
        Assert.True(p.HasExited)
        Assert.Equal(0, p.ExitCode)
    End Sub

    <Fact>
    Public Sub StartOpensTheDialogOverMainFormAndCancelEndsTheProgram()
        WithProgram(Sub(p)
                        Assert.True(Xdo("^PI CLOCK/CALANDER$"))
                        Assert.True(Xdo("^Parameters$"))
                        AssertEndsCleanly(p, "^Cancel$")
                    End Sub)
    End Sub

    <Fact>
    Public Sub RunShowsBothClocksAndTheDifference()
        Answers.Enqueue({#1/1/2000#, 1})
        WithMainForm(Sub(main)
                     Pump(AddressOf main.Show, Function() Messages = 1)
                     AssertLabels(main, "12/31/2000 00:00:00", "12/31/2000 02:42:19", "Days: 0   Hours: 2  Minutes: 42 Seconds: 19")
                     Dim bar = CType(Find(main, "Progress"), ProgressBar)
                     Assert.Equal(3153600, bar.Maximum)
                     Assert.Equal(bar.Maximum, bar.Value)
                     End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunEarlyWithoutTheSummary()
        Answers.Enqueue({#1/1/2000#, 680})
        Press = "btnStop"
        WithMainForm(Sub(main)
                     Pump(AddressOf main.Show, Function() Press Is Nothing)
                     Dim bar = CType(Find(main, "Progress"), ProgressBar)
                     Assert.InRange(bar.Value, 1, bar.Maximum - 1)
                     Assert.Equal(0, Messages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub RestartRunsAgainWithTheNewValues()
        Answers.Enqueue({#1/1/2000#, 1})
        Answers.Enqueue({#6/15/2010 12:00:00 PM#, 2})
        WithMainForm(Sub(main)
                     Pump(AddressOf main.Show, Function() Messages = 1)
                     Pump(AddressOf CType(Find(main, "btnRestart"), Button).PerformClick, Function() Messages = 2)
                     Assert.Equal(2, Dialogs)
                     AssertLabels(main, "06/14/2012 12:00:00", "06/14/2012 17:24:38", "Days: 0   Hours: 5  Minutes: 24 Seconds: 38")
                     End Sub)
    End Sub

    <Fact>
    Public Sub RestartDuringARunEndsItAndRunsOnlyTheNewOne()
        Answers.Enqueue({#1/1/2000#, 680})
        Answers.Enqueue({#6/15/2010 12:00:00 PM#, 2})
        Press = "btnRestart"
        WithMainForm(Sub(main)
                     Pump(AddressOf main.Show, Function() Messages > 0)
                     Assert.Equal(2, Dialogs)
                     Assert.Equal(1, Messages)
                     AssertLabels(main, "06/14/2012 12:00:00", "06/14/2012 17:24:38", "Days: 0   Hours: 5  Minutes: 24 Seconds: 38")
                     End Sub)
    End Sub

    <Fact>
    Public Sub ExitAfterARunEndsTheProgram()
        WithProgram(Sub(p)
                        Assert.True(Click("^OK$"))
                        Assert.True(Xdo("^ZaldaRix$"))
                        Assert.True(Click("^OK$"))
                        AssertEndsCleanly(p, "^Exit$")
                    End Sub)
    End Sub

End Class
