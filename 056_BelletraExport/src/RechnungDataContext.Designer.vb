Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="librasFilialmodulTest")>  _
Public Class RechnungDataContext
	Inherits Global.System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
	
  #Region "Konstruktoren"
	Public Sub New()
		MyBase.New(Global.Belletra.Export.My.MySettings.Default.librasFilialmodulTestConnectionString1, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
  #End Region
	
	Public ReadOnly Property Adressen() As System.Data.Linq.Table(Of Adressen)
		Get
			Return Me.GetTable(Of Adressen)
		End Get
	End Property
	
	Public ReadOnly Property KleinteilKopf() As System.Data.Linq.Table(Of KleinteilKopf)
		Get
			Return Me.GetTable(Of KleinteilKopf)
		End Get
	End Property
	
	Public ReadOnly Property KleinteilElemente() As System.Data.Linq.Table(Of KleinteilElemente)
		Get
			Return Me.GetTable(Of KleinteilElemente)
		End Get
	End Property
End Class
