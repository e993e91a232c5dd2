' Read-only view model that derives captions and visibility for two freely named cash payment
' types from global settings. Each caption puts "Kasse " in front of the configured label.
Imports System.Windows

Public Class FibuViewModel

    Public ReadOnly Property Kasse_FreieZahlungsart1_Text As String
        Get
            Return "Kasse " & Belletra.Basis.Variables.GlobalVar.Kasse_Zahlung_Frei1_Lable
        End Get
    End Property

    Public ReadOnly Property Kasse_FreieZahlungsart2_Text As String
        Get
            Return "Kasse " & Belletra.Basis.Variables.GlobalVar.Kasse_Zahlung_Frei2_Lable
        End Get
    End Property

    Public ReadOnly Property Kasse_FreieZahlungsart1_Visibility As Visibility
        Get
            ' Visible when the label differs from its default "Frei1" or the type is enabled. For
            ' example, label "Frei1" with the type not enabled gives Hidden, which keeps the
            ' layout space.
            If Basis.Variables.GlobalVar.Kasse_Zahlung_Frei1_Lable <> "Frei1" Or Basis.Variables.GlobalVar.Kasse_Zahlung_Frei1_Zugelassen = True Then
                Return Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property

    Public ReadOnly Property Kasse_FreieZahlungsart2_Visibility As Visibility
        Get
            ' Same rule for the second type, whose default label is "Frei2".
            If Basis.Variables.GlobalVar.Kasse_Zahlung_Frei2_Lable <> "Frei2" Or Basis.Variables.GlobalVar.Kasse_Zahlung_Frei2_Zugelassen = True Then
                Return Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property


End Class
