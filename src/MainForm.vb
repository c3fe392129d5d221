' Runs a two-clock simulation from a start time and year count taken from a parameter dialog. A
' worker thread adds 3600 seconds per step to one total and 3601.111767123287 to the other, while
' the UI thread polls both totals under TotalsLock in a DoEvents loop, showing two dates, their
' gap and progress. StopNow is the shared flag that Stop and Restart use to end the worker early.
' It also suppresses the final summary. LoadForm blocks inside that loop until the worker ends.
Imports System.Threading

Public Class MainForm

    Dim nt As Thread
    Dim YearsToSimulate As ULong = 1
    Dim diffsecs As Integer
    Dim tsTrue As Decimal
    Dim tsTheory As Decimal
    ''' <summary>
    ''' 365 days of 86400 seconds.
    ''' </summary>
    Dim SecondsInYear As ULong = 31536000
    Dim ToValue As ULong = 0
    Dim StopNow As Boolean = False
    Dim TotalsLock As New Object


    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Show()
        Application.DoEvents()
        LoadForm()
    End Sub

    Sub LoadForm()
        Dim f As New GetParams
        Dim d As DialogResult = f.ShowDialog(Me)
        Dim dt As DateTime = f.Start
        ' Cancelling the dialog ends the whole program, not only this run.
        If d <> Windows.Forms.DialogResult.OK Then End
        YearsToSimulate = f.Value
        f.Dispose()

        ' Seconds are scaled by ten so the bar range fits an Integer: one year gives 3,153,600,
        ' matched by nowTrue / 10 below.
        Progress.Maximum = CInt(SecondsInYear * YearsToSimulate / 10)
        Progress.Value = 0
        StopNow = False
        tsTrue = 0
        tsTheory = 0

        nt = New Thread(AddressOf Me.Run)
        nt.Start()
        Do
            Dim nowTrue, nowTheory As Decimal
            ' Both totals are copied under the lock, so the displayed pair always comes from the
            ' same step.
            SyncLock TotalsLock
                nowTrue = tsTrue
                nowTheory = tsTheory
            End SyncLock
            lblTrue.Text = Format(dt.AddSeconds(nowTrue), "MM/dd/yyyy HH:mm:ss")
            lblLunar.Text = Format(dt.AddSeconds(nowTheory), "MM/dd/yyyy HH:mm:ss")

            ' The gap is rounded to whole seconds; after one step 1.1117 becomes 1.
            Dim tsDiff As New TimeSpan(0, 0, CInt(nowTheory - nowTrue))

            lblDiff.Text = "Days: " & tsDiff.Days.ToString.PadRight(3) & " Hours: " & tsDiff.Hours.ToString.PadRight(2) & " Minutes: " & tsDiff.Minutes.ToString.PadRight(2) & " Seconds: " & tsDiff.Seconds.ToString.PadRight(2)
            Progress.Value = CInt(nowTrue / 10)
            Application.DoEvents()
        Loop While nt.IsAlive

        ' The summary is shown only when the worker finished on its own.
        If Not StopNow Then

            lblTrue.Text = Format(dt.AddSeconds(tsTrue), "MM/dd/yyyy HH:mm:ss")
            lblLunar.Text = Format(dt.AddSeconds(tsTheory), "MM/dd/yyyy HH:mm:ss")
            lblDiff.Text = tsTrue - tsTheory

            Dim tsDiff As New TimeSpan(0, 0, CInt(tsTheory - tsTrue))

            lblDiff.Text = "Days: " & tsDiff.Days.ToString.PadRight(3) & " Hours: " & tsDiff.Hours.ToString.PadRight(2) & " Minutes: " & tsDiff.Minutes.ToString.PadRight(2) & " Seconds: " & tsDiff.Seconds.ToString.PadRight(2)

            Progress.Value = Progress.Maximum
            Application.DoEvents()

            MsgBox("Actual difference in Seconds Precision: " & (tsTheory - tsTrue).ToString, MsgBoxStyle.Information)
        End If

    End Sub

    Sub Run()
        Try
            ToValue = SecondsInYear * YearsToSimulate
            ' One year gives 8760 steps (i = 1 to 31,532,401), so tsTrue ends at exactly
            ' 31,536,000.
            For i As ULong = 1 To ToValue Step 3600
                SyncLock TotalsLock
                    tsTrue += 3600
                    ' Each step gains about 1.1118 seconds, roughly 9739 seconds over a year.
                    tsTheory += 3601.111767123287
                End SyncLock
                ' Yields the processor so the UI thread can keep polling.
                Thread.Sleep(0)
                If StopNow Then Exit For
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopNow = True
    End Sub

    ' Closing the window ends the program as Exit does, so that a run still going neither shows its
    ' summary with no window nor keeps the program alive.
    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub

    Private Sub btnRestart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestart.Click
        ' Ends a run still going before the new one starts; StopNow then keeps that run's summary from
        ' showing once the new run returns to its loop.
        StopNow = True
        ' Waits for the old worker so it cannot add to totals that LoadForm resets.
        If nt IsNot Nothing Then nt.Join()
        LoadForm()
        StopNow = True
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub

End Class
