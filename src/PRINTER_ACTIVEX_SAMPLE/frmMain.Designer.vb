<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cPrinter1 As AxPRINTER_ACTIVEX.AxcPrinter
	Public WithEvents txtJobStatus As System.Windows.Forms.TextBox
	Public WithEvents txtPrinterStatus As System.Windows.Forms.TextBox
	Public WithEvents cmdSendPicBox As System.Windows.Forms.Button
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents cboOrientation As System.Windows.Forms.ComboBox
	Public WithEvents cboPrinters As System.Windows.Forms.ComboBox
	Public WithEvents cmdPrintForm As System.Windows.Forms.Button
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents cmdScript As System.Windows.Forms.Button
	Public WithEvents txtHeight As System.Windows.Forms.TextBox
	Public WithEvents txtWidth As System.Windows.Forms.TextBox
	Public WithEvents txtY As System.Windows.Forms.TextBox
	Public WithEvents txtX As System.Windows.Forms.TextBox
	Public WithEvents cmdSetDefaultPrinter As System.Windows.Forms.Button
	Public WithEvents txtString As System.Windows.Forms.TextBox
	Public WithEvents cmbPrintText As System.Windows.Forms.Button
	Public WithEvents cmdPrintFile As System.Windows.Forms.Button
	Public WithEvents txtFile As System.Windows.Forms.TextBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents lblPrinters As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cPrinter1 = New AxPRINTER_ACTIVEX.AxcPrinter
		Me.txtJobStatus = New System.Windows.Forms.TextBox
		Me.txtPrinterStatus = New System.Windows.Forms.TextBox
		Me.cmdSendPicBox = New System.Windows.Forms.Button
		Me.Text4 = New System.Windows.Forms.TextBox
		Me.Text3 = New System.Windows.Forms.TextBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me.cboOrientation = New System.Windows.Forms.ComboBox
		Me.cboPrinters = New System.Windows.Forms.ComboBox
		Me.cmdPrintForm = New System.Windows.Forms.Button
		Me.Picture1 = New System.Windows.Forms.PictureBox
		Me.cmdScript = New System.Windows.Forms.Button
		Me.txtHeight = New System.Windows.Forms.TextBox
		Me.txtWidth = New System.Windows.Forms.TextBox
		Me.txtY = New System.Windows.Forms.TextBox
		Me.txtX = New System.Windows.Forms.TextBox
		Me.cmdSetDefaultPrinter = New System.Windows.Forms.Button
		Me.txtString = New System.Windows.Forms.TextBox
		Me.cmbPrintText = New System.Windows.Forms.Button
		Me.cmdPrintFile = New System.Windows.Forms.Button
		Me.txtFile = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.lblPrinters = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
        CType(Me.cPrinter1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = "Printer ActiveX Sample 1.0"
		Me.ClientSize = New System.Drawing.Size(598, 579)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmMain"
        Me.cPrinter1.OcxState = CType(resources.GetObject("cPrinter1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cPrinter1.Location = New System.Drawing.Point(352, 96)
        Me.cPrinter1.Name = "cPrinter1"
		Me.txtJobStatus.AutoSize = False
		Me.txtJobStatus.Size = New System.Drawing.Size(273, 89)
		Me.txtJobStatus.Location = New System.Drawing.Point(312, 480)
		Me.txtJobStatus.Multiline = True
		Me.txtJobStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtJobStatus.TabIndex = 33
		Me.txtJobStatus.AcceptsReturn = True
		Me.txtJobStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtJobStatus.BackColor = System.Drawing.SystemColors.Window
		Me.txtJobStatus.CausesValidation = True
		Me.txtJobStatus.Enabled = True
		Me.txtJobStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJobStatus.HideSelection = True
		Me.txtJobStatus.ReadOnly = False
		Me.txtJobStatus.MaxLength = 0
		Me.txtJobStatus.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtJobStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtJobStatus.TabStop = True
		Me.txtJobStatus.Visible = True
		Me.txtJobStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtJobStatus.Name = "txtJobStatus"
		Me.txtPrinterStatus.AutoSize = False
		Me.txtPrinterStatus.Size = New System.Drawing.Size(273, 89)
		Me.txtPrinterStatus.Location = New System.Drawing.Point(24, 480)
		Me.txtPrinterStatus.Multiline = True
		Me.txtPrinterStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtPrinterStatus.TabIndex = 32
		Me.txtPrinterStatus.AcceptsReturn = True
		Me.txtPrinterStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtPrinterStatus.BackColor = System.Drawing.SystemColors.Window
		Me.txtPrinterStatus.CausesValidation = True
		Me.txtPrinterStatus.Enabled = True
		Me.txtPrinterStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPrinterStatus.HideSelection = True
		Me.txtPrinterStatus.ReadOnly = False
		Me.txtPrinterStatus.MaxLength = 0
		Me.txtPrinterStatus.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPrinterStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPrinterStatus.TabStop = True
		Me.txtPrinterStatus.Visible = True
		Me.txtPrinterStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtPrinterStatus.Name = "txtPrinterStatus"
		Me.cmdSendPicBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSendPicBox.Text = "Send Picture-box to printer"
		Me.cmdSendPicBox.Size = New System.Drawing.Size(145, 25)
		Me.cmdSendPicBox.Location = New System.Drawing.Point(24, 344)
		Me.cmdSendPicBox.TabIndex = 31
		Me.cmdSendPicBox.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSendPicBox.CausesValidation = True
		Me.cmdSendPicBox.Enabled = True
		Me.cmdSendPicBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSendPicBox.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSendPicBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSendPicBox.TabStop = True
		Me.cmdSendPicBox.Name = "cmdSendPicBox"
		Me.Text4.AutoSize = False
		Me.Text4.Size = New System.Drawing.Size(41, 19)
		Me.Text4.Location = New System.Drawing.Point(424, 240)
		Me.Text4.TabIndex = 26
		Me.Text4.Text = "20"
		Me.Text4.AcceptsReturn = True
		Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text4.BackColor = System.Drawing.SystemColors.Window
		Me.Text4.CausesValidation = True
		Me.Text4.Enabled = True
		Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text4.HideSelection = True
		Me.Text4.ReadOnly = False
		Me.Text4.MaxLength = 0
		Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text4.MultiLine = False
		Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text4.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text4.TabStop = True
		Me.Text4.Visible = True
		Me.Text4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text4.Name = "Text4"
		Me.Text3.AutoSize = False
		Me.Text3.Size = New System.Drawing.Size(41, 19)
		Me.Text3.Location = New System.Drawing.Point(424, 264)
		Me.Text3.TabIndex = 25
		Me.Text3.Text = "20"
		Me.Text3.AcceptsReturn = True
		Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text3.BackColor = System.Drawing.SystemColors.Window
		Me.Text3.CausesValidation = True
		Me.Text3.Enabled = True
		Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.HideSelection = True
		Me.Text3.ReadOnly = False
		Me.Text3.MaxLength = 0
		Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text3.MultiLine = False
		Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text3.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text3.TabStop = True
		Me.Text3.Visible = True
		Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text3.Name = "Text3"
		Me.Text2.AutoSize = False
		Me.Text2.Size = New System.Drawing.Size(41, 19)
		Me.Text2.Location = New System.Drawing.Point(528, 240)
		Me.Text2.TabIndex = 24
		Me.Text2.Text = "200"
		Me.Text2.AcceptsReturn = True
		Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.CausesValidation = True
		Me.Text2.Enabled = True
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.HideSelection = True
		Me.Text2.ReadOnly = False
		Me.Text2.MaxLength = 0
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.MultiLine = False
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text2.TabStop = True
		Me.Text2.Visible = True
		Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text2.Name = "Text2"
		Me.Text1.AutoSize = False
		Me.Text1.Size = New System.Drawing.Size(41, 19)
		Me.Text1.Location = New System.Drawing.Point(528, 264)
		Me.Text1.TabIndex = 23
		Me.Text1.Text = "300"
		Me.Text1.AcceptsReturn = True
		Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.CausesValidation = True
		Me.Text1.Enabled = True
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.HideSelection = True
		Me.Text1.ReadOnly = False
		Me.Text1.MaxLength = 0
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.MultiLine = False
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.Text1.TabStop = True
		Me.Text1.Visible = True
		Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Text1.Name = "Text1"
		Me.cboOrientation.Size = New System.Drawing.Size(105, 21)
		Me.cboOrientation.Location = New System.Drawing.Point(24, 88)
		Me.cboOrientation.Items.AddRange(New Object(){"Portrait", "Landscape"})
		Me.cboOrientation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboOrientation.TabIndex = 21
		Me.cboOrientation.BackColor = System.Drawing.SystemColors.Window
		Me.cboOrientation.CausesValidation = True
		Me.cboOrientation.Enabled = True
		Me.cboOrientation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOrientation.IntegralHeight = True
		Me.cboOrientation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboOrientation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboOrientation.Sorted = False
		Me.cboOrientation.TabStop = True
		Me.cboOrientation.Visible = True
		Me.cboOrientation.Name = "cboOrientation"
		Me.cboPrinters.Size = New System.Drawing.Size(545, 21)
		Me.cboPrinters.Location = New System.Drawing.Point(24, 24)
		Me.cboPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPrinters.TabIndex = 19
		Me.cboPrinters.BackColor = System.Drawing.SystemColors.Window
		Me.cboPrinters.CausesValidation = True
		Me.cboPrinters.Enabled = True
		Me.cboPrinters.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPrinters.IntegralHeight = True
		Me.cboPrinters.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPrinters.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPrinters.Sorted = False
		Me.cboPrinters.TabStop = True
		Me.cboPrinters.Visible = True
		Me.cboPrinters.Name = "cboPrinters"
		Me.cmdPrintForm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdPrintForm.Text = "Print this form"
		Me.cmdPrintForm.Size = New System.Drawing.Size(105, 25)
		Me.cmdPrintForm.Location = New System.Drawing.Point(312, 48)
		Me.cmdPrintForm.TabIndex = 18
		Me.cmdPrintForm.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrintForm.CausesValidation = True
		Me.cmdPrintForm.Enabled = True
		Me.cmdPrintForm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrintForm.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrintForm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrintForm.TabStop = True
		Me.cmdPrintForm.Name = "cmdPrintForm"
		Me.Picture1.Size = New System.Drawing.Size(377, 113)
		Me.Picture1.Location = New System.Drawing.Point(24, 224)
		Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
		Me.Picture1.TabIndex = 17
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.None
		Me.Picture1.BackColor = System.Drawing.SystemColors.Control
		Me.Picture1.CausesValidation = True
		Me.Picture1.Enabled = True
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.TabStop = True
		Me.Picture1.Visible = True
		Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Picture1.Name = "Picture1"
		Me.cmdScript.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdScript.Text = "Script (see the source code)"
		Me.cmdScript.Size = New System.Drawing.Size(185, 25)
		Me.cmdScript.Location = New System.Drawing.Point(392, 360)
		Me.cmdScript.TabIndex = 16
		Me.cmdScript.BackColor = System.Drawing.SystemColors.Control
		Me.cmdScript.CausesValidation = True
		Me.cmdScript.Enabled = True
		Me.cmdScript.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdScript.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdScript.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdScript.TabStop = True
		Me.cmdScript.Name = "cmdScript"
		Me.txtHeight.AutoSize = False
		Me.txtHeight.Size = New System.Drawing.Size(41, 19)
		Me.txtHeight.Location = New System.Drawing.Point(528, 160)
		Me.txtHeight.TabIndex = 13
		Me.txtHeight.Text = "800"
		Me.txtHeight.AcceptsReturn = True
		Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtHeight.BackColor = System.Drawing.SystemColors.Window
		Me.txtHeight.CausesValidation = True
		Me.txtHeight.Enabled = True
		Me.txtHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHeight.HideSelection = True
		Me.txtHeight.ReadOnly = False
		Me.txtHeight.MaxLength = 0
		Me.txtHeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHeight.MultiLine = False
		Me.txtHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHeight.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtHeight.TabStop = True
		Me.txtHeight.Visible = True
		Me.txtHeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtHeight.Name = "txtHeight"
		Me.txtWidth.AutoSize = False
		Me.txtWidth.Size = New System.Drawing.Size(41, 19)
		Me.txtWidth.Location = New System.Drawing.Point(528, 136)
		Me.txtWidth.TabIndex = 12
		Me.txtWidth.Text = "2400"
		Me.txtWidth.AcceptsReturn = True
		Me.txtWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
		Me.txtWidth.CausesValidation = True
		Me.txtWidth.Enabled = True
		Me.txtWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWidth.HideSelection = True
		Me.txtWidth.ReadOnly = False
		Me.txtWidth.MaxLength = 0
		Me.txtWidth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWidth.MultiLine = False
		Me.txtWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWidth.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtWidth.TabStop = True
		Me.txtWidth.Visible = True
		Me.txtWidth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtWidth.Name = "txtWidth"
		Me.txtY.AutoSize = False
		Me.txtY.Size = New System.Drawing.Size(41, 19)
		Me.txtY.Location = New System.Drawing.Point(424, 160)
		Me.txtY.TabIndex = 11
		Me.txtY.Text = "20"
		Me.txtY.AcceptsReturn = True
		Me.txtY.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtY.BackColor = System.Drawing.SystemColors.Window
		Me.txtY.CausesValidation = True
		Me.txtY.Enabled = True
		Me.txtY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtY.HideSelection = True
		Me.txtY.ReadOnly = False
		Me.txtY.MaxLength = 0
		Me.txtY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtY.MultiLine = False
		Me.txtY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtY.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtY.TabStop = True
		Me.txtY.Visible = True
		Me.txtY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtY.Name = "txtY"
		Me.txtX.AutoSize = False
		Me.txtX.Size = New System.Drawing.Size(41, 19)
		Me.txtX.Location = New System.Drawing.Point(424, 136)
		Me.txtX.TabIndex = 10
		Me.txtX.Text = "20"
		Me.txtX.AcceptsReturn = True
		Me.txtX.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtX.BackColor = System.Drawing.SystemColors.Window
		Me.txtX.CausesValidation = True
		Me.txtX.Enabled = True
		Me.txtX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtX.HideSelection = True
		Me.txtX.ReadOnly = False
		Me.txtX.MaxLength = 0
		Me.txtX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtX.MultiLine = False
		Me.txtX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtX.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtX.TabStop = True
		Me.txtX.Visible = True
		Me.txtX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtX.Name = "txtX"
		Me.cmdSetDefaultPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSetDefaultPrinter.Text = "Set as default printer"
		Me.cmdSetDefaultPrinter.Size = New System.Drawing.Size(145, 25)
		Me.cmdSetDefaultPrinter.Location = New System.Drawing.Point(424, 48)
		Me.cmdSetDefaultPrinter.TabIndex = 9
		Me.cmdSetDefaultPrinter.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetDefaultPrinter.CausesValidation = True
		Me.cmdSetDefaultPrinter.Enabled = True
		Me.cmdSetDefaultPrinter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetDefaultPrinter.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetDefaultPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSetDefaultPrinter.TabStop = True
		Me.cmdSetDefaultPrinter.Name = "cmdSetDefaultPrinter"
		Me.txtString.AutoSize = False
		Me.txtString.Size = New System.Drawing.Size(377, 51)
		Me.txtString.Location = New System.Drawing.Point(24, 136)
		Me.txtString.Multiline = True
		Me.txtString.TabIndex = 3
		Me.txtString.Text = "The Windows .NET Server 2003 Release Candidate 2 (RC2) Partner Guide contains th" & _
		"e latest readiness resources and information, plus code to help you prepare to " & _
		"build applications for and to sell and deploy the Microsoft® "
		Me.txtString.AcceptsReturn = True
		Me.txtString.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtString.BackColor = System.Drawing.SystemColors.Window
		Me.txtString.CausesValidation = True
		Me.txtString.Enabled = True
		Me.txtString.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtString.HideSelection = True
		Me.txtString.ReadOnly = False
		Me.txtString.MaxLength = 0
		Me.txtString.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtString.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtString.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtString.TabStop = True
		Me.txtString.Visible = True
		Me.txtString.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtString.Name = "txtString"
		Me.cmbPrintText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmbPrintText.Text = "Send text to printer"
		Me.cmbPrintText.Size = New System.Drawing.Size(145, 25)
		Me.cmbPrintText.Location = New System.Drawing.Point(24, 192)
		Me.cmbPrintText.TabIndex = 2
		Me.cmbPrintText.BackColor = System.Drawing.SystemColors.Control
		Me.cmbPrintText.CausesValidation = True
		Me.cmbPrintText.Enabled = True
		Me.cmbPrintText.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmbPrintText.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbPrintText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbPrintText.TabStop = True
		Me.cmbPrintText.Name = "cmbPrintText"
		Me.cmdPrintFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdPrintFile.Text = "Send file to printer"
		Me.cmdPrintFile.Size = New System.Drawing.Size(153, 25)
		Me.cmdPrintFile.Location = New System.Drawing.Point(24, 432)
		Me.cmdPrintFile.TabIndex = 1
		Me.cmdPrintFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrintFile.CausesValidation = True
		Me.cmdPrintFile.Enabled = True
		Me.cmdPrintFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrintFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrintFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrintFile.TabStop = True
		Me.cmdPrintFile.Name = "cmdPrintFile"
		Me.txtFile.AutoSize = False
		Me.txtFile.Size = New System.Drawing.Size(553, 25)
		Me.txtFile.Location = New System.Drawing.Point(24, 408)
		Me.txtFile.TabIndex = 0
		Me.txtFile.Text = "C:\text_or_any_doc_file.txt"
		Me.txtFile.AcceptsReturn = True
		Me.txtFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtFile.BackColor = System.Drawing.SystemColors.Window
		Me.txtFile.CausesValidation = True
		Me.txtFile.Enabled = True
		Me.txtFile.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFile.HideSelection = True
		Me.txtFile.ReadOnly = False
		Me.txtFile.MaxLength = 0
		Me.txtFile.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFile.MultiLine = False
		Me.txtFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFile.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtFile.TabStop = True
		Me.txtFile.Visible = True
		Me.txtFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtFile.Name = "txtFile"
		Me.Label14.Text = "Job Status:"
		Me.Label14.Size = New System.Drawing.Size(55, 13)
		Me.Label14.Location = New System.Drawing.Point(312, 464)
		Me.Label14.TabIndex = 35
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Enabled = True
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.UseMnemonic = True
		Me.Label14.Visible = True
		Me.Label14.AutoSize = True
		Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label14.Name = "Label14"
		Me.Label13.Text = "Printer Status:"
		Me.Label13.Size = New System.Drawing.Size(70, 13)
		Me.Label13.Location = New System.Drawing.Point(24, 464)
		Me.Label13.TabIndex = 34
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Enabled = True
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.UseMnemonic = True
		Me.Label13.Visible = True
		Me.Label13.AutoSize = True
		Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label13.Name = "Label13"
		Me.Label12.Text = "Height:"
		Me.Label12.Size = New System.Drawing.Size(34, 13)
		Me.Label12.Location = New System.Drawing.Point(488, 264)
		Me.Label12.TabIndex = 30
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Enabled = True
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.UseMnemonic = True
		Me.Label12.Visible = True
		Me.Label12.AutoSize = True
		Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label12.Name = "Label12"
		Me.Label11.Text = "Width:"
		Me.Label11.Size = New System.Drawing.Size(31, 13)
		Me.Label11.Location = New System.Drawing.Point(488, 240)
		Me.Label11.TabIndex = 29
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Enabled = True
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.UseMnemonic = True
		Me.Label11.Visible = True
		Me.Label11.AutoSize = True
		Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label11.Name = "Label11"
		Me.Label10.Text = "Y"
		Me.Label10.Size = New System.Drawing.Size(7, 13)
		Me.Label10.Location = New System.Drawing.Point(408, 264)
		Me.Label10.TabIndex = 28
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Enabled = True
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.UseMnemonic = True
		Me.Label10.Visible = True
		Me.Label10.AutoSize = True
		Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label10.Name = "Label10"
		Me.Label9.Text = "X"
		Me.Label9.Size = New System.Drawing.Size(7, 13)
		Me.Label9.Location = New System.Drawing.Point(408, 240)
		Me.Label9.TabIndex = 27
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Enabled = True
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.UseMnemonic = True
		Me.Label9.Visible = True
		Me.Label9.AutoSize = True
		Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label9.Name = "Label9"
		Me.Label8.Text = "Orientation:"
		Me.Label8.Size = New System.Drawing.Size(58, 13)
		Me.Label8.Location = New System.Drawing.Point(24, 72)
		Me.Label8.TabIndex = 22
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Enabled = True
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.UseMnemonic = True
		Me.Label8.Visible = True
		Me.Label8.AutoSize = True
		Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label8.Name = "Label8"
		Me.lblPrinters.Text = "Printers:"
		Me.lblPrinters.Size = New System.Drawing.Size(41, 13)
		Me.lblPrinters.Location = New System.Drawing.Point(24, 8)
		Me.lblPrinters.TabIndex = 20
		Me.lblPrinters.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblPrinters.BackColor = System.Drawing.Color.Transparent
		Me.lblPrinters.Enabled = True
		Me.lblPrinters.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrinters.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrinters.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrinters.UseMnemonic = True
		Me.lblPrinters.Visible = True
		Me.lblPrinters.AutoSize = True
		Me.lblPrinters.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblPrinters.Name = "lblPrinters"
		Me.Label7.Text = "File to print"
		Me.Label7.Size = New System.Drawing.Size(54, 13)
		Me.Label7.Location = New System.Drawing.Point(24, 392)
		Me.Label7.TabIndex = 15
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Enabled = True
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.UseMnemonic = True
		Me.Label7.Visible = True
		Me.Label7.AutoSize = True
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label7.Name = "Label7"
		Me.Label6.Text = "Printers"
		Me.Label6.Size = New System.Drawing.Size(37, 13)
		Me.Label6.Location = New System.Drawing.Point(24, 48)
		Me.Label6.TabIndex = 14
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Enabled = True
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.UseMnemonic = True
		Me.Label6.Visible = True
		Me.Label6.AutoSize = True
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label6.Name = "Label6"
		Me.Label1.Text = "Text to print"
		Me.Label1.Size = New System.Drawing.Size(56, 13)
		Me.Label1.Location = New System.Drawing.Point(24, 120)
		Me.Label1.TabIndex = 8
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = True
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Label2.Text = "X"
		Me.Label2.Size = New System.Drawing.Size(7, 13)
		Me.Label2.Location = New System.Drawing.Point(408, 136)
		Me.Label2.TabIndex = 7
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = True
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label3.Text = "Y"
		Me.Label3.Size = New System.Drawing.Size(7, 13)
		Me.Label3.Location = New System.Drawing.Point(408, 160)
		Me.Label3.TabIndex = 6
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Enabled = True
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Visible = True
		Me.Label3.AutoSize = True
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.Name = "Label3"
		Me.Label4.Text = "Width:"
		Me.Label4.Size = New System.Drawing.Size(31, 13)
		Me.Label4.Location = New System.Drawing.Point(488, 136)
		Me.Label4.TabIndex = 5
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Enabled = True
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.UseMnemonic = True
		Me.Label4.Visible = True
		Me.Label4.AutoSize = True
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label4.Name = "Label4"
		Me.Label5.Text = "Height:"
		Me.Label5.Size = New System.Drawing.Size(34, 13)
		Me.Label5.Location = New System.Drawing.Point(488, 160)
		Me.Label5.TabIndex = 4
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Enabled = True
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.UseMnemonic = True
		Me.Label5.Visible = True
		Me.Label5.AutoSize = True
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label5.Name = "Label5"
        Me.Controls.Add(cPrinter1)
		Me.Controls.Add(txtJobStatus)
		Me.Controls.Add(txtPrinterStatus)
		Me.Controls.Add(cmdSendPicBox)
		Me.Controls.Add(Text4)
		Me.Controls.Add(Text3)
		Me.Controls.Add(Text2)
		Me.Controls.Add(Text1)
		Me.Controls.Add(cboOrientation)
		Me.Controls.Add(cboPrinters)
		Me.Controls.Add(cmdPrintForm)
		Me.Controls.Add(Picture1)
		Me.Controls.Add(cmdScript)
		Me.Controls.Add(txtHeight)
		Me.Controls.Add(txtWidth)
		Me.Controls.Add(txtY)
		Me.Controls.Add(txtX)
		Me.Controls.Add(cmdSetDefaultPrinter)
		Me.Controls.Add(txtString)
		Me.Controls.Add(cmbPrintText)
		Me.Controls.Add(cmdPrintFile)
		Me.Controls.Add(txtFile)
		Me.Controls.Add(Label14)
		Me.Controls.Add(Label13)
		Me.Controls.Add(Label12)
		Me.Controls.Add(Label11)
		Me.Controls.Add(Label10)
		Me.Controls.Add(Label9)
		Me.Controls.Add(Label8)
		Me.Controls.Add(lblPrinters)
		Me.Controls.Add(Label7)
		Me.Controls.Add(Label6)
		Me.Controls.Add(Label1)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label3)
		Me.Controls.Add(Label4)
		Me.Controls.Add(Label5)
        CType(Me.cPrinter1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
