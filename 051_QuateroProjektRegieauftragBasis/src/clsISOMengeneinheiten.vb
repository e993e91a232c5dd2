Namespace Global.Quatero.Basis.DataSets
    ''' <summary>
    ''' Converts quantity units between the program's spelling (Stk., m, kg, Std, ...) and the
    ''' standard unit codes of the target interfaces (UN/ECE Rec. 20, as in the ZUGFeRD code list
    ''' of Quatero.Basis.Datentypen).
    ''' </summary>
    Public Class clsISOMengeneinheiten
        Public Enum ZielSchnittstellen
            OpenProjectData = 0
            ZUGFeRD = 1
        End Enum

        ''' <summary>A unit in both spellings.</summary>
        Public Class clsISOEinheit
            Public Property Einheit As String
            Public Property ISO_Einheit As String
        End Class

        Private ReadOnly objCodeliste As New Quatero.Basis.Datentypen.clsZUGFeRD_Codelisten.Codeliste_Masseinheit

        ''' <summary>The program's unit for a standard code.</summary>
        Public Function GetEinheit(ByVal ISOEinheit As String) As String
            Return objCodeliste.GetMasseinheit(ISOEinheit)
        End Function

        ''' <summary>The standard code for a unit of the program.</summary>
        Public Function GetISOEinheit(ByVal Einheit As String) As String
            Return objCodeliste.GetZUGFeRDMasseinheit(If(Einheit, ""))
        End Function

        ''' <summary>The standard code for a unit of the program; Standard when the unit is empty.</summary>
        Public Function GetISOEinheit(ByVal Einheit As String, ByVal Ziel As ZielSchnittstellen, ByVal Standard As String) As clsISOEinheit
            Dim ISO As String = If(String.IsNullOrWhiteSpace(Einheit), Standard, GetISOEinheit(Einheit))
            Return New clsISOEinheit With {.Einheit = Einheit, .ISO_Einheit = ISO}
        End Function
    End Class
End Namespace
