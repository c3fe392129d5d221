Imports System.Threading
Public Class Form1
    Dim nt As New Thread(AddressOf Run)
    Dim Pause As Boolean = False
    Dim cd As Date = Now
    Dim ld As Date = cd.AddYears(1)
    ''' <summary>
    ''' Simulated seconds: tsTrue grows by 1 per tick and tsTheory by 1.00031. Run writes both and
    ''' the Load loop reads them, always under TotalsLock.
    ''' </summary>
    Dim tsTrue, tsTheory As Decimal
    Dim TotalsLock As New Object
    Const SecondsInAYear As Decimal = 31536000
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs before the form is visible, so the form is shown and painted before the modal
        ' box blocks.
        Me.Show()
        Application.DoEvents()
        MsgBox("Click OK to Start the Clock.")
        nt.Name = "nt"
        nt.Start()
        Progress.Maximum = SecondsInAYear
        Dim startTime As Date = Now
        Dim tsDiff As TimeSpan
        ' Polls the totals on the UI thread about every 10 ms until Run ends, with DoEvents
        ' keeping the window responsive.
        Do
            SyncLock TotalsLock
                lblTrue.Text = Format(startTime.AddSeconds(tsTrue), "MM/dd/yy hh:mm:ss")
                lblLunar.Text = Format(startTime.AddSeconds(tsTheory), "MM/dd/yy hh:mm:ss")
                lblDiff.Text = tsTrue - tsTheory
                ' The gap grows 0.00031 s per tick. After 31536000 ticks it is 9776.16 s, shown as
                ' 0 days 2 hours 42 minutes 56 seconds.
                tsDiff = New TimeSpan(0, 0, tsTheory - tsTrue)
                lblDiff.Text = "Days: " & tsDiff.Days.ToString.PadRight(3) & " Hours: " & tsDiff.Hours.ToString.PadRight(2) & " Minutes: " & tsDiff.Minutes.ToString.PadRight(2) & " Seconds: " & tsDiff.Seconds.ToString.PadRight(2)
                Progress.Value = tsTrue
            End SyncLock
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While nt.IsAlive
        ' Repaints once more after the thread ends, since the last poll may come before the final
        ' tick.
        lblTrue.Text = Format(startTime.AddSeconds(tsTrue), "MM/dd/yy hh:mm:ss")
        lblLunar.Text = Format(startTime.AddSeconds(tsTheory), "MM/dd/yy hh:mm:ss")
        lblDiff.Text = tsTrue - tsTheory
        tsDiff = New TimeSpan(0, 0, tsTheory - tsTrue)
        lblDiff.Text = "Days: " & tsDiff.Days.ToString.PadRight(3) & " Hours: " & tsDiff.Hours.ToString.PadRight(2) & " Minutes: " & tsDiff.Minutes.ToString.PadRight(2) & " Seconds: " & tsDiff.Seconds.ToString.PadRight(2)
        Progress.Value = tsTrue
        MsgBox("Complete")
    End Sub
    ' Closing the window ends the program, so that the run neither goes on with no window nor shows
    ' its completion box after it.
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub
    Sub Run()
        Try
            ' Each iteration is one second, so Progress.Value reaches Maximum when the loop
            ' finishes.
            For tick As Integer = 1 To SecondsInAYear
                SyncLock TotalsLock
                    tsTrue += 1
                    tsTheory += 1.00031
                End SyncLock
                ' Yields the time slice so the UI thread gets a chance at the lock.
                Thread.Sleep(0)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
