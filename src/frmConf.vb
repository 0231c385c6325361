' Declares the Windows Forms controls of a tabbed configuration dialog: a TabControl with six tab
' page fields, text boxes, radio buttons, a check box, a combo box, two picture boxes, a folder
' browser dialog and OK and Cancel buttons. The constructor builds the form through
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base form. Two public fields, CkSum and CkCnt, hold values that code outside the form can
' read or set. Option Strict Off lets this class rely on late binding and implicit narrowing
' conversions.
Option Strict Off
Option Explicit On 
Partial Public Class frmConf
	Inherits System.Windows.Forms.Form
	
	'チェックサム用
	Public CkSum As Single
    ''' <summary>
    ''' Neither field has an initializer, so both start at zero for each new form instance. Because
    ''' they are Public, their values can still be read after the dialog closes, for as long as the
    ''' instance itself is kept.
    ''' </summary>
    Public CkCnt As Integer

    ''' <summary>
    ''' Holds non-visual components owned by the form. It stays Nothing unless something is added to
    ''' it, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods attach to their events through Handles
    ''' clauses. Assigning a new control to one of these fields detaches those handlers from the old
    ''' control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents tabBasic As System.Windows.Forms.TabPage
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents tabSaveFile As System.Windows.Forms.TabPage
	Friend WithEvents tabFTPSend As System.Windows.Forms.TabPage
	Friend WithEvents tabMailSend As System.Windows.Forms.TabPage
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents cmdBrowseSaveFlPath As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents tabMonitor As System.Windows.Forms.TabPage
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents Label47 As System.Windows.Forms.Label
	''' <summary>
	''' picNow and picBefore are the form's only PictureBox fields. Their content is not set by any
	''' code shown here.
	''' </summary>
	Friend WithEvents picNow As System.Windows.Forms.PictureBox
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents txtPopServer As System.Windows.Forms.TextBox
	''' <summary>
	''' The radio buttons share BMP, JPG and GIF suffixes across the FILE, FTP and ML prefixes.
	''' Windows Forms keeps radio buttons mutually exclusive only among those that share a parent
	''' container, so their placement determines which of them act as a group.
	''' </summary>
	Friend WithEvents rdoFILE_GIF As System.Windows.Forms.RadioButton
	Friend WithEvents rdoFILE_JPG As System.Windows.Forms.RadioButton
	Friend WithEvents rdoFILE_BMP As System.Windows.Forms.RadioButton
	Friend WithEvents lblFTPKakucho As System.Windows.Forms.Label
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Label48 As System.Windows.Forms.Label
	Friend WithEvents cmbCamDev As System.Windows.Forms.ComboBox
	Friend WithEvents txtSaveFlPath As System.Windows.Forms.TextBox
	Friend WithEvents txtSaveFlSaveNissu As System.Windows.Forms.TextBox
	Friend WithEvents txtSaveFlDuration As System.Windows.Forms.TextBox
	Friend WithEvents txtFTPDuration As System.Windows.Forms.TextBox
	Friend WithEvents txtPopUserId As System.Windows.Forms.TextBox
	Friend WithEvents txtSaveFlPrefix As System.Windows.Forms.TextBox
	Friend WithEvents txtFTPFileName As System.Windows.Forms.TextBox
	Friend WithEvents rdoML_GIF As System.Windows.Forms.RadioButton
	Friend WithEvents rdoML_JPG As System.Windows.Forms.RadioButton
	Friend WithEvents txtFTPDirectory As System.Windows.Forms.TextBox
	Friend WithEvents txtFTPPwd As System.Windows.Forms.TextBox
	Friend WithEvents txtFTPUser As System.Windows.Forms.TextBox
	Friend WithEvents txtFTPserver As System.Windows.Forms.TextBox
	Friend WithEvents rdoFTP_BMP As System.Windows.Forms.RadioButton
	Friend WithEvents rdoFTP_JPG As System.Windows.Forms.RadioButton
	Friend WithEvents rdoFTP_GIF As System.Windows.Forms.RadioButton
	Friend WithEvents rdoML_BMP As System.Windows.Forms.RadioButton
	Friend WithEvents txtMlToAddress As System.Windows.Forms.TextBox
	Friend WithEvents txtMLNightDuration As System.Windows.Forms.TextBox
	Friend WithEvents txtMLDayDuration As System.Windows.Forms.TextBox
	Friend WithEvents txtMLNightEnd As System.Windows.Forms.TextBox
	Friend WithEvents txtMLNightStart As System.Windows.Forms.TextBox
	Friend WithEvents txtPopPassword As System.Windows.Forms.TextBox
	Friend WithEvents rdoMonActSaveFl As System.Windows.Forms.RadioButton
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents txtCmdDuration As System.Windows.Forms.TextBox
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
	Friend WithEvents ckPopPreLogin As System.Windows.Forms.CheckBox
	Friend WithEvents tabMailServer As System.Windows.Forms.TabPage
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents txtSubjectPrefix As System.Windows.Forms.TextBox
	Friend WithEvents txtMLDayEnd As System.Windows.Forms.TextBox
	Friend WithEvents txtMLDayStart As System.Windows.Forms.TextBox
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents picBefore As System.Windows.Forms.PictureBox
	Friend WithEvents txtAppKey As System.Windows.Forms.TextBox
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents txtFromAddress As System.Windows.Forms.TextBox
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label

	''' <summary>
	''' The controls declared above stay Nothing until InitializeComponent runs. Any code that
	''' touches them must therefore run after this call.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' A disposing value of True means the call came through Dispose. False means it came from
	''' finalization, when the managed components must not be touched.
	''' </summary>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' AndAlso skips the second test when disposing is False, and the null check avoids calling
		' Dispose on a container that was never created.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		' The base call runs on both paths, so the form's own window handle and resources are
		' released whether or not the container was disposed.
		MyBase.Dispose(disposing)
	End Sub
End Class
