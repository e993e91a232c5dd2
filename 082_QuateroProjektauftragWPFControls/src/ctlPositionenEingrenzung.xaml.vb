' Sets one Visibility on a fixed group of Aufmass controls at once, so the sheet range, the
' position remark, the column and their labels appear or vanish together.
Imports System.Windows.Controls.Primitives
 
Partial Public Class ctlPositionenEingrenzung
 

    Private Sub SetAufmaßAnzeige(ByVal Anzeige As Visibility)



        Me.VonAufmassBlatt.Visibility = Anzeige
        Me.BisAufmassBlatt.Visibility = Anzeige
        Me.LVonAufmassblatt.Visibility = Anzeige

        Me.AufmassPosBemerkung.Visibility = Anzeige
        Me.LAufmassPosBemerkung.Visibility = Anzeige

        Me.AufmassSpalte.Visibility = Anzeige

    End Sub


End Class
