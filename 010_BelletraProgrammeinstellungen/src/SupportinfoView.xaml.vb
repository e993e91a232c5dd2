' Declares a view control that adds no members to its Schnittstellen.VorgabeViewControl base.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Threading
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Service
Imports Quatero.Basis.Vorgaben

Public Class SupportinfoView
    Inherits Schnittstellen.VorgabeViewControl

End Class
