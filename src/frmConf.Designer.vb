Partial Class frmConf
    Inherits System.Windows.Forms.Form

#Region "Designer Generated Code"

	Friend WithEvents rdoMonActMail As System.Windows.Forms.RadioButton
    Friend WithEvents txtMonSleepTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents trcMonSeido As System.Windows.Forms.TrackBar
    Friend WithEvents txtMonDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblMonSeido As System.Windows.Forms.Label
    Friend WithEvents ckActivate As System.Windows.Forms.CheckBox
    Friend WithEvents ckAutoStart As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents trcRGBKyoyouGosa As System.Windows.Forms.TrackBar
    Friend WithEvents lblRGBGosa As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCmdPwd As System.Windows.Forms.TextBox
    Friend WithEvents ckSound As System.Windows.Forms.CheckBox
    Friend WithEvents cmdBrowseMonWavFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtMonWavFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdPlay As System.Windows.Forms.Button
    Friend WithEvents cmdRecorder As System.Windows.Forms.Button

#End Region

End Class
