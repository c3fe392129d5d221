Public Class GetParams

    ' Where both clocks start.
    Public ReadOnly Property Start() As Date
        Get
            Return dtpStart.Value
        End Get
    End Property

    ' Years to simulate; at most 680 keeps MainForm's Progress.Maximum (tenths of seconds) an Integer.
    Public ReadOnly Property Value() As ULong
        Get
            Return nudYears.Value
        End Get
    End Property

End Class
