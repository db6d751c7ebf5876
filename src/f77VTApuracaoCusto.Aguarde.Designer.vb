Partial Class f77VTApuracaoCusto
	Inherits VBLibrary.VB6Form

    Public WithEvents Label12 As VBLibrary.VB6Label
    Friend WithEvents pnlAguarde As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAguarde As System.Windows.Forms.Label
End Class
