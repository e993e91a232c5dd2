' Declares a view model class that adds no members to its ViewModelNotifyPropertyChanged base.
Imports System.Windows.Threading
Imports Quatero.Basis.WPF
Imports BelleTra.Programmeinstellungen.Schnittstellen
Imports FTPLibraries

Public Class FTP_UmbreitViewModel : Inherits ViewModelNotifyPropertyChanged

End Class
