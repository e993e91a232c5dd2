' Declares a view control that adds no members to its Schnittstellen.VorgabeViewControl base.
Imports System.Windows
Imports System.Windows.Controls

Public Class FernwartungView
    Inherits Schnittstellen.VorgabeViewControl

End Class
