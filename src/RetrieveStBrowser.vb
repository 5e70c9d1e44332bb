''' <summary>
''' Shows the text of demo.xml, read from the application's folder, in txtStatistics as soon as the
''' form loads.
''' </summary>
Friend Class RetrieveStBrowser
	Inherits System.Windows.Forms.Form

	Private Sub RetrieveStBrowser_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		txtStatistics.Text = System.IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\demo.xml")
	End Sub
End Class
