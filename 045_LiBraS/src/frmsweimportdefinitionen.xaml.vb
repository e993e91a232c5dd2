Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Interaction logic for frmSWEImportDefinitionen.xaml
''' </summary>
Partial Public Class frmSWEImportDefinitionen
End Class
