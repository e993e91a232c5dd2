Public Class ImExportWarteFeld

	Public Enum ImExportGif As Integer
		CloudImport
		CloudExport
		Download
		FindFile
		Status

	End Enum

	''' <summary>
	''' Anzuzeigendes Bild aussuchen
	''' </summary>
	Private objImExportGif As ImExportGif

	''' <summary>
	''' Der Text, welches angezeigt wird
	''' </summary>
	Private strText As String = ""

	''' <summary>
	''' Sorgt dafür das das Bild ausgewechselt wird 
	''' </summary>
	Private Sub ChangePic()
		' The picture is made visible again first, since an earlier unknown value may have hidden
		' it.
		pbPictureBox.Visible = True
		Select Case objImExportGif
			Case ImExportGif.CloudExport
				pbPictureBox.Image = My.Resources.UPload_00
			Case ImExportGif.CloudImport
				pbPictureBox.Image = My.Resources.download_FTP_00
			Case ImExportGif.Download
				pbPictureBox.Image = My.Resources.DOWNLOAD_00
			Case ImExportGif.FindFile
				pbPictureBox.Image = My.Resources.FINDFILE16
			Case ImExportGif.Status
				pbPictureBox.Image = My.Resources.Evrovan_Load
			' Values outside the enum remove and hide the picture.
			Case Else
				pbPictureBox.Image = Nothing
				pbPictureBox.Visible = False

		End Select
	End Sub

	Private Sub ChangeText()
		lblmsg.Text = strText
	End Sub

	''' <summary>
	''' Setting the value swaps the picture immediately.
	''' </summary>
	Public WriteOnly Property Picture() As ImExportGif

		Set(value As ImExportGif)
			objImExportGif = value
			ChangePic()
		End Set

	End Property
	''' <summary>
	''' Der Text der angezeigt werden soll 
	''' </summary>
	Public WriteOnly Property AnzeigeText() As String

		Set(value As String)
			strText = value
			ChangeText()
		End Set

	End Property

	Private Sub ImExportWarteFeld_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
		' Processes pending window messages so the form can repaint while a long import or export
		' runs.
		Application.DoEvents()
	End Sub
End Class
