''' <summary>
''' Keeps full, reduced and zero VAT rates, copied from global settings when constructed with a SQL
''' connection.
''' </summary>
Public Class clsVorgaben : Inherits clsBaseSQLAssembly
    Private m_MWST_Voll As Double
    Private m_MWST_Halb As Double
    Private m_MWST_Ohne As Double
    Private m_ISBN_mitStrichen As Boolean
    Public Overridable Overloads Sub Init()
        m_MWST_Voll = Variables.GlobalVar.Mwst_Voll
        m_MWST_Halb = Variables.GlobalVar.Mwst_Halb
        m_MWST_Ohne = 0
    End Sub
    Public Sub New(ByVal MyConn As System.Data.SqlClient.SqlConnection)
        MyBase.New(MyConn)
        ' Runs after the base constructor; an override of Init in a subclass is called here too.
        Init()
    End Sub
End Class
