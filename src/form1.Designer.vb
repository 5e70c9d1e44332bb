<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtDirectIO As System.Windows.Forms.TextBox
    Public WithEvents ComboDirectIO As System.Windows.Forms.ComboBox
    Public WithEvents cmdDirectIO As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdEXIT As System.Windows.Forms.Button
    Public WithEvents textReceipt As System.Windows.Forms.RichTextBox
    Public WithEvents cmdPrintData As System.Windows.Forms.Button
    Public WithEvents cmdBarCode As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents cmdCLOSE As System.Windows.Forms.Button
    Public WithEvents cmdRetrieveSt As System.Windows.Forms.Button
    Public WithEvents txtRetrieveSt As System.Windows.Forms.TextBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents List2 As System.Windows.Forms.ListBox
    Public WithEvents cmdPrintBMP As System.Windows.Forms.Button
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents cmdCutPaper As System.Windows.Forms.Button
    Public WithEvents cmdFontPrint As System.Windows.Forms.Button
    Public WithEvents cmdSetBMP As System.Windows.Forms.Button
    Public WithEvents cmdCheckHealth As System.Windows.Forms.Button
    Public WithEvents cmdOPEN As System.Windows.Forms.Button
    Public WithEvents OPOSPOSPrinter1 As AxOposPOSPrinter_CCO.AxOPOSPOSPrinter
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtDirectIO = New System.Windows.Forms.TextBox
        Me.ComboDirectIO = New System.Windows.Forms.ComboBox
        Me.cmdDirectIO = New System.Windows.Forms.Button
        Me.cmdEXIT = New System.Windows.Forms.Button
        Me.textReceipt = New System.Windows.Forms.RichTextBox
        Me.cmdPrintData = New System.Windows.Forms.Button
        Me.cmdBarCode = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.cmdCLOSE = New System.Windows.Forms.Button
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.cmdRetrieveSt = New System.Windows.Forms.Button
        Me.txtRetrieveSt = New System.Windows.Forms.TextBox
        Me.List2 = New System.Windows.Forms.ListBox
        Me.cmdPrintBMP = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.cmdCutPaper = New System.Windows.Forms.Button
        Me.cmdFontPrint = New System.Windows.Forms.Button
        Me.cmdSetBMP = New System.Windows.Forms.Button
        Me.cmdCheckHealth = New System.Windows.Forms.Button
        Me.cmdOPEN = New System.Windows.Forms.Button
        Me.OPOSPOSPrinter1 = New AxOposPOSPrinter_CCO.AxOPOSPOSPrinter
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        CType(Me.OPOSPOSPrinter1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Text = "Caldanex POS Printer OPOS Control Demo"
        Me.ClientSize = New System.Drawing.Size(586, 542)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "Form1"
        '
        'Frame1
        '
        Me.Frame1.Size = New System.Drawing.Size(137, 137)
        Me.Frame1.Location = New System.Drawing.Point(448, 400)
        Me.Frame1.TabIndex = 20
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Enabled = True
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Visible = True
        Me.Frame1.Name = "Frame1"
        '
        'txtDirectIO
        '
        Me.txtDirectIO.AutoSize = False
        Me.txtDirectIO.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectIO.Size = New System.Drawing.Size(121, 19)
        Me.txtDirectIO.Location = New System.Drawing.Point(8, 56)
        Me.txtDirectIO.TabIndex = 23
        Me.txtDirectIO.Text = "Hex command..."
        Me.txtDirectIO.AcceptsReturn = True
        Me.txtDirectIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDirectIO.BackColor = System.Drawing.SystemColors.Window
        Me.txtDirectIO.CausesValidation = True
        Me.txtDirectIO.Enabled = True
        Me.txtDirectIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDirectIO.HideSelection = True
        Me.txtDirectIO.ReadOnly = False
        Me.txtDirectIO.MaxLength = 0
        Me.txtDirectIO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDirectIO.Multiline = False
        Me.txtDirectIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDirectIO.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDirectIO.TabStop = True
        Me.txtDirectIO.Visible = True
        Me.txtDirectIO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtDirectIO.Name = "txtDirectIO"
        '
        'ComboDirectIO
        '
        Me.ComboDirectIO.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDirectIO.Size = New System.Drawing.Size(121, 23)
        Me.ComboDirectIO.Location = New System.Drawing.Point(8, 16)
        Me.ComboDirectIO.Items.AddRange(New Object(){"Initial Printer", "Enable panel button", "Disable panel button", "Kick Drawer 1", "Turns ON upside-down printing", "Turns OFF upside-down printing", "Print NV bit image 1"})
        Me.ComboDirectIO.TabIndex = 22
        Me.ComboDirectIO.BackColor = System.Drawing.SystemColors.Window
        Me.ComboDirectIO.CausesValidation = True
        Me.ComboDirectIO.Enabled = True
        Me.ComboDirectIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboDirectIO.IntegralHeight = True
        Me.ComboDirectIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboDirectIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboDirectIO.Sorted = False
        Me.ComboDirectIO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.ComboDirectIO.TabStop = True
        Me.ComboDirectIO.Visible = True
        Me.ComboDirectIO.Name = "ComboDirectIO"
        '
        'cmdDirectIO
        '
        Me.cmdDirectIO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdDirectIO.Text = "Direct IO Print"
        Me.cmdDirectIO.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDirectIO.Size = New System.Drawing.Size(121, 33)
        Me.cmdDirectIO.Location = New System.Drawing.Point(8, 88)
        Me.cmdDirectIO.TabIndex = 21
        Me.cmdDirectIO.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDirectIO.CausesValidation = True
        Me.cmdDirectIO.Enabled = True
        Me.cmdDirectIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDirectIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDirectIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDirectIO.TabStop = True
        Me.cmdDirectIO.Name = "cmdDirectIO"
        '
        'cmdEXIT
        '
        Me.cmdEXIT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdEXIT.Text = "Exit"
        Me.cmdEXIT.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEXIT.Size = New System.Drawing.Size(105, 33)
        Me.cmdEXIT.Location = New System.Drawing.Point(464, 352)
        Me.cmdEXIT.TabIndex = 3
        Me.cmdEXIT.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEXIT.CausesValidation = True
        Me.cmdEXIT.Enabled = True
        Me.cmdEXIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEXIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEXIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEXIT.TabStop = True
        Me.cmdEXIT.Name = "cmdEXIT"
        '
        'textReceipt
        '
        Me.textReceipt.Size = New System.Drawing.Size(425, 73)
        Me.textReceipt.Location = New System.Drawing.Point(8, 48)
        Me.textReceipt.TabIndex = 19
        Me.textReceipt.Enabled = True
        Me.textReceipt.Rtf = resources.GetString("textReceipt.TextRTF")
        Me.textReceipt.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textReceipt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.textReceipt.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.textReceipt.Name = "textReceipt"
        '
        'cmdPrintData
        '
        Me.cmdPrintData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPrintData.Text = "Print Data"
        Me.cmdPrintData.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintData.Size = New System.Drawing.Size(105, 33)
        Me.cmdPrintData.Location = New System.Drawing.Point(464, 88)
        Me.cmdPrintData.TabIndex = 18
        Me.cmdPrintData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintData.CausesValidation = True
        Me.cmdPrintData.Enabled = True
        Me.cmdPrintData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrintData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrintData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrintData.TabStop = True
        Me.cmdPrintData.Name = "cmdPrintData"
        '
        'cmdBarCode
        '
        Me.cmdBarCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBarCode.Text = "BarCode"
        Me.cmdBarCode.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBarCode.Size = New System.Drawing.Size(105, 33)
        Me.cmdBarCode.Location = New System.Drawing.Point(464, 232)
        Me.cmdBarCode.TabIndex = 17
        Me.cmdBarCode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBarCode.CausesValidation = True
        Me.cmdBarCode.Enabled = True
        Me.cmdBarCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBarCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBarCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBarCode.TabStop = True
        Me.cmdBarCode.Name = "cmdBarCode"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        Me.Timer1.Enabled = True
        '
        'Text2
        '
        Me.Text2.AutoSize = False
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.Text2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.Size = New System.Drawing.Size(97, 25)
        Me.Text2.Location = New System.Drawing.Point(336, 16)
        Me.Text2.ReadOnly = True
        Me.Text2.TabIndex = 16
        Me.Text2.AcceptsReturn = True
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text2.CausesValidation = True
        Me.Text2.Enabled = True
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.HideSelection = True
        Me.Text2.MaxLength = 0
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Multiline = False
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text2.TabStop = True
        Me.Text2.Visible = True
        Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text2.Name = "Text2"
        '
        'Text1
        '
        Me.Text1.AutoSize = False
        Me.Text1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.Size = New System.Drawing.Size(105, 25)
        Me.Text1.Location = New System.Drawing.Point(136, 16)
        Me.Text1.TabIndex = 13
        Me.Text1.Text = "PP Demo"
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
        Me.Text1.Multiline = False
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Text1.TabStop = True
        Me.Text1.Visible = True
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text1.Name = "Text1"
        '
        'cmdCLOSE
        '
        Me.cmdCLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCLOSE.Text = "Close"
        Me.cmdCLOSE.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCLOSE.Size = New System.Drawing.Size(105, 33)
        Me.cmdCLOSE.Location = New System.Drawing.Point(464, 320)
        Me.cmdCLOSE.TabIndex = 2
        Me.cmdCLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCLOSE.CausesValidation = True
        Me.cmdCLOSE.Enabled = True
        Me.cmdCLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCLOSE.TabStop = True
        Me.cmdCLOSE.Name = "cmdCLOSE"
        '
        'Frame5
        '
        Me.Frame5.Text = "Device Statistics"
        Me.Frame5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Frame5.Size = New System.Drawing.Size(440, 135)
        Me.Frame5.Location = New System.Drawing.Point(8, 392)
        Me.Frame5.TabIndex = 9
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Enabled = True
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Visible = True
        Me.Frame5.Name = "Frame5"
        '
        'cmdRetrieveSt
        '
        Me.cmdRetrieveSt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdRetrieveSt.Text = "Retrieve Statistics"
        Me.cmdRetrieveSt.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRetrieveSt.Size = New System.Drawing.Size(113, 21)
        Me.cmdRetrieveSt.Location = New System.Drawing.Point(8, 104)
        Me.cmdRetrieveSt.TabIndex = 11
        Me.cmdRetrieveSt.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRetrieveSt.CausesValidation = True
        Me.cmdRetrieveSt.Enabled = True
        Me.cmdRetrieveSt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRetrieveSt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetrieveSt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetrieveSt.TabStop = True
        Me.cmdRetrieveSt.Name = "cmdRetrieveSt"
        '
        'txtRetrieveSt
        '
        Me.txtRetrieveSt.AutoSize = False
        Me.txtRetrieveSt.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetrieveSt.Size = New System.Drawing.Size(425, 83)
        Me.txtRetrieveSt.Location = New System.Drawing.Point(8, 16)
        Me.txtRetrieveSt.Multiline = True
        Me.txtRetrieveSt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRetrieveSt.TabIndex = 10
        Me.txtRetrieveSt.AcceptsReturn = True
        Me.txtRetrieveSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtRetrieveSt.BackColor = System.Drawing.SystemColors.Window
        Me.txtRetrieveSt.CausesValidation = True
        Me.txtRetrieveSt.Enabled = True
        Me.txtRetrieveSt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRetrieveSt.HideSelection = True
        Me.txtRetrieveSt.ReadOnly = False
        Me.txtRetrieveSt.MaxLength = 0
        Me.txtRetrieveSt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRetrieveSt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRetrieveSt.TabStop = True
        Me.txtRetrieveSt.Visible = True
        Me.txtRetrieveSt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRetrieveSt.Name = "txtRetrieveSt"
        '
        'List2
        '
        Me.List2.BackColor = System.Drawing.SystemColors.Control
        Me.List2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.List2.Size = New System.Drawing.Size(209, 262)
        Me.List2.Location = New System.Drawing.Point(8, 128)
        Me.List2.TabIndex = 12
        Me.List2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.List2.CausesValidation = True
        Me.List2.Enabled = True
        Me.List2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List2.IntegralHeight = True
        Me.List2.Cursor = System.Windows.Forms.Cursors.Default
        Me.List2.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List2.Sorted = False
        Me.List2.TabStop = True
        Me.List2.Visible = True
        Me.List2.MultiColumn = False
        Me.List2.Name = "List2"
        '
        'cmdPrintBMP
        '
        Me.cmdPrintBMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdPrintBMP.Text = "PrintBitmap"
        Me.cmdPrintBMP.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintBMP.Size = New System.Drawing.Size(105, 33)
        Me.cmdPrintBMP.Location = New System.Drawing.Point(464, 160)
        Me.cmdPrintBMP.TabIndex = 8
        Me.cmdPrintBMP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintBMP.CausesValidation = True
        Me.cmdPrintBMP.Enabled = True
        Me.cmdPrintBMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrintBMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrintBMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrintBMP.TabStop = True
        Me.cmdPrintBMP.Name = "cmdPrintBMP"
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.List1.Size = New System.Drawing.Size(209, 262)
        Me.List1.Location = New System.Drawing.Point(224, 128)
        Me.List1.TabIndex = 7
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.CausesValidation = True
        Me.List1.Enabled = True
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = True
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Sorted = False
        Me.List1.TabStop = True
        Me.List1.Visible = True
        Me.List1.MultiColumn = False
        Me.List1.Name = "List1"
        '
        'cmdCutPaper
        '
        Me.cmdCutPaper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCutPaper.Text = "CutPaper"
        Me.cmdCutPaper.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCutPaper.Size = New System.Drawing.Size(105, 33)
        Me.cmdCutPaper.Location = New System.Drawing.Point(464, 272)
        Me.cmdCutPaper.TabIndex = 6
        Me.cmdCutPaper.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCutPaper.CausesValidation = True
        Me.cmdCutPaper.Enabled = True
        Me.cmdCutPaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCutPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCutPaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCutPaper.TabStop = True
        Me.cmdCutPaper.Name = "cmdCutPaper"
        '
        'cmdFontPrint
        '
        Me.cmdFontPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFontPrint.Text = "Font Print"
        Me.cmdFontPrint.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFontPrint.Size = New System.Drawing.Size(105, 33)
        Me.cmdFontPrint.Location = New System.Drawing.Point(464, 200)
        Me.cmdFontPrint.TabIndex = 5
        Me.cmdFontPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFontPrint.CausesValidation = True
        Me.cmdFontPrint.Enabled = True
        Me.cmdFontPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFontPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFontPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFontPrint.TabStop = True
        Me.cmdFontPrint.Name = "cmdFontPrint"
        '
        'cmdSetBMP
        '
        Me.cmdSetBMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdSetBMP.Text = "SetBitmap"
        Me.cmdSetBMP.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetBMP.Size = New System.Drawing.Size(105, 33)
        Me.cmdSetBMP.Location = New System.Drawing.Point(464, 128)
        Me.cmdSetBMP.TabIndex = 4
        Me.cmdSetBMP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetBMP.CausesValidation = True
        Me.cmdSetBMP.Enabled = True
        Me.cmdSetBMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetBMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetBMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetBMP.TabStop = True
        Me.cmdSetBMP.Name = "cmdSetBMP"
        '
        'cmdCheckHealth
        '
        Me.cmdCheckHealth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCheckHealth.Text = "CheckHealth"
        Me.cmdCheckHealth.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheckHealth.Size = New System.Drawing.Size(105, 33)
        Me.cmdCheckHealth.Location = New System.Drawing.Point(464, 56)
        Me.cmdCheckHealth.TabIndex = 1
        Me.cmdCheckHealth.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCheckHealth.CausesValidation = True
        Me.cmdCheckHealth.Enabled = True
        Me.cmdCheckHealth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCheckHealth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCheckHealth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCheckHealth.TabStop = True
        Me.cmdCheckHealth.Name = "cmdCheckHealth"
        '
        'cmdOPEN
        '
        Me.cmdOPEN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOPEN.Text = "Open"
        Me.cmdOPEN.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPEN.Size = New System.Drawing.Size(105, 33)
        Me.cmdOPEN.Location = New System.Drawing.Point(464, 16)
        Me.cmdOPEN.TabIndex = 0
        Me.cmdOPEN.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOPEN.CausesValidation = True
        Me.cmdOPEN.Enabled = True
        Me.cmdOPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOPEN.TabStop = True
        Me.cmdOPEN.Name = "cmdOPEN"
        '
        'OPOSPOSPrinter1
        '
        Me.OPOSPOSPrinter1.OcxState = CType(resources.GetObject("OPOSPOSPrinter1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.OPOSPOSPrinter1.Location = New System.Drawing.Point(248, 0)
        Me.OPOSPOSPrinter1.Name = "OPOSPOSPrinter1"
        '
        'Label2
        '
        Me.Label2.Text = "STATE:"
        Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.Location = New System.Drawing.Point(288, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.Text = "Printer Device Name:"
        Me.Label1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Size = New System.Drawing.Size(121, 17)
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'Form1
        '
        Me.Controls.Add(Frame1)
        Me.Controls.Add(cmdEXIT)
        Me.Controls.Add(textReceipt)
        Me.Controls.Add(cmdPrintData)
        Me.Controls.Add(cmdBarCode)
        Me.Controls.Add(Text2)
        Me.Controls.Add(Text1)
        Me.Controls.Add(cmdCLOSE)
        Me.Controls.Add(Frame5)
        Me.Controls.Add(List2)
        Me.Controls.Add(cmdPrintBMP)
        Me.Controls.Add(List1)
        Me.Controls.Add(cmdCutPaper)
        Me.Controls.Add(cmdFontPrint)
        Me.Controls.Add(cmdSetBMP)
        Me.Controls.Add(cmdCheckHealth)
        Me.Controls.Add(cmdOPEN)
        Me.Controls.Add(OPOSPOSPrinter1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
        Me.Frame1.Controls.Add(txtDirectIO)
        Me.Frame1.Controls.Add(ComboDirectIO)
        Me.Frame1.Controls.Add(cmdDirectIO)
        Me.Frame5.Controls.Add(cmdRetrieveSt)
        Me.Frame5.Controls.Add(txtRetrieveSt)
        CType(Me.OPOSPOSPrinter1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
