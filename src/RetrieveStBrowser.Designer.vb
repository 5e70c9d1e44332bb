<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class RetrieveStBrowser
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Public WithEvents txtStatistics As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txtStatistics = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'txtStatistics
		'
		Me.txtStatistics.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtStatistics.Multiline = True
		Me.txtStatistics.ReadOnly = True
		Me.txtStatistics.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.txtStatistics.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStatistics.Name = "txtStatistics"
		'
		'RetrieveStBrowser
		'
		Me.Text = "Device Statistics"
		Me.ClientSize = New System.Drawing.Size(520, 400)
		Me.Controls.Add(txtStatistics)
		Me.Name = "RetrieveStBrowser"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
