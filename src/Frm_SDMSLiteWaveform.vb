''' <summary>The waveform screen of the Lite view: the same screen as Frm_Waveform.</summary>
Public Class Frm_SDMSLiteWaveform
    Inherits Frm_Waveform

    Public Sub New()
        MyBase.New()
        Me.Name = "Frm_SDMSLiteWaveform"
    End Sub

End Class
