''' <summary>
''' Shows hint texts from a clsHinweis instance that lives as long as the form. A checkbox lets the
''' user stop hints from being shown. Every change of the checkbox writes the whole Grunddaten
''' settings object back to its XML file at once.
''' </summary>
Public Class Hinweise
   Inherits System.Windows.Forms.Form

   Private objHinweise As New clsHinweis
   Private Sub Hinweise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Dim ObjUtil As New clsUtils
      txt_Hinweis.Text = objHinweise.getHinweis(True)
      ' Runs after the first hint is filled in and places this form relative to the main form held
      ' by ObjectHandler.
      ObjUtil.setlocation(Me, ObjectHandler.MainForm)
      ObjUtil = Nothing
   End Sub

   Private Sub btnNextTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextTip.Click
      txt_Hinweis.Text = objHinweise.getHinweis(True)
   End Sub

   Private Sub btnLastTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLastTip.Click
      txt_Hinweis.Text = objHinweise.getHinweis(True)
   End Sub

   Private Sub check_DontShowTip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check_DontShowTip.CheckedChanged
      Dim objXML As New clsXML
      Dim chkBox As CheckBox
      chkBox = CType(sender, CheckBox)
      ' A checked box means the tips should not be shown, so showTip is always the inverse of the
      ' box state.
      If chkBox.Checked = True Then
         ObjectHandler.Grunddaten.Allgemein.showTip = False
      Else
         ObjectHandler.Grunddaten.Allgemein.showTip = True
      End If
      objXML.SavePropertiesToXML(ObjectHandler.Grunddaten, clsGrunddaten.SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)
      objXML = Nothing
   End Sub
End Class
