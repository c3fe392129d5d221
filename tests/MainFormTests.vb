Imports System.Threading
Imports ZaldaRix

' Drives the real MainForm as a user would: a timer answers each GetParams dialog and closes each
' message box while the form's own code runs.
Public Class MainFormTests

    Private ReadOnly Answers As New Queue(Of Object())  ' start and years for each dialog, in order
    Private ReadOnly Seen As New List(Of Form)
    Private Dialogs, Messages As Integer
    Private PressStop As Boolean

    Private Sub Play(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If TypeOf f Is MainForm Then
                If PressStop AndAlso CType(Find(f, "Progress"), ProgressBar).Value > 0 Then
                    PressStop = False
                    CType(Find(f, "Button1"), Button).PerformClick()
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

    ' Does what the user does, then lets the forms run until done() or a minute has passed.
    Private Sub Pump(ByVal action As Action, ByVal done As Func(Of Boolean))
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, AddressOf Play
            t.Start()
            action()
            Dim deadline = Now.AddMinutes(1)
            Do Until done() OrElse Now > deadline
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
        End Using
    End Sub

    Private Shared Sub AssertLabels(ByVal f As Form, ByVal elliptical As String, ByVal circular As String, ByVal diff As String)
        Assert.Equal(elliptical, Find(f, "lblTrue").Text)
        Assert.Equal(circular, Find(f, "lblLunar").Text)
        Assert.Equal(diff, Find(f, "lblDiff").Text)
    End Sub

    <Fact>
    Public Sub RunShowsBothClocksAndTheDifference()
        Answers.Enqueue({#1/1/2000#, 1})
        Using main As New MainForm
            Pump(AddressOf main.Show, Function() Messages = 1)
            AssertLabels(main, "12/31/2000 00:00:00", "12/31/2000 02:42:19", "Days: 0   Hours: 2  Minutes: 42 Seconds: 19")
            Dim bar = CType(Find(main, "Progress"), ProgressBar)
            Assert.Equal(3153600, bar.Maximum)
            Assert.Equal(bar.Maximum, bar.Value)
        End Using
    End Sub

End Class
