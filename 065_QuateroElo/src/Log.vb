' Provides shared helpers that append timestamped, tagged lines to a fixed log file, delete that
' file, and show a German error message box that refers the user to it.
Option Strict Off

Imports Quatero.Basis.Datenbank
Imports System.IO


Public Class Log

#Region "Consts"

	''' <summary>
	''' WriteInLogFile and DeleteLogFile both use this fixed path at the drive root.
	''' </summary>
	Private Const c_strFileName As String = "c:\LogFile.elo"

#End Region

#Region "Public Enum"

	''' <summary>
	''' Each name becomes the tag of a log line through Enum.GetName.
	''' </summary>
	Public Enum TypeFunction
		AddPostboxFile
		BringToFront
		ClickOn
		CreateStructure
		DoSearch
		DoSearchSel
		DoSearchEx
		EloWindow
		FunctionBegin
		FunctionEnd
		GetEntryId
		Log
		Login
		Logout
		LookupMaskName
		MoveToArchive
		ObjMaskName
		ObjMaskNo
		ObjMemo
		ObjShort
		OcrAddRect
		OcrAnalyze
		OcrClearRect
		OcrGetPattern
		OcrGetText
		OcrPattern
		PostBoxLineSelected
		PrepareObjectEx
		ReadObjMask
		SelectAllPostBoxLines
		SelectView
		SetObjAttrib
		SetObjAttribKey
		SetObjAttribMax
		SetObjAttribMin
		SetObjAttribName
		SetObjAttribType
		StartScan
		UpdateObject
		UpdatePostbox
		WriteObjMask
		UnselectAllPostBoxLines
		SelectPostBoxLine
		BarcodeScannen
		DoInvisibleSearch
		GotoId
		GetTreePath
		UpdateDocument
		GetObjAttribKey
		GetObjAttrib
	End Enum

#End Region

	Public Shared Sub WriteInLogFile(ByVal strValue As String, ByVal funcType As TypeFunction)
		' Any failure, such as missing write rights, is skipped and the next statement still runs,
		' so logging never raises an error to the caller.
		On Error Resume Next

		' No separator follows the tag, so for GotoId and " 4711" the line reads "<Now> - GotoId
		' 4711", and the caller must supply any leading space.
		strValue = Now & " - " & [Enum].GetName(GetType(Log.TypeFunction), funcType) & strValue
		' AppendText creates the file if it does not exist.
		Dim sw As StreamWriter = File.AppendText(c_strFileName)
		sw.WriteLine(strValue)
		sw.Close()

	End Sub

	Public Shared Sub DeleteLogFile()
		On Error Resume Next

		File.Delete(c_strFileName)

	End Sub

	Public Shared Sub RunErrMsg(ByVal strErrMod As String, ByVal strErrNr As String, ByVal strErrLine As String, ByVal strErrDesc As String)

		' Only shows the passed values, and nothing is written to the log here.
		MsgBox("Es ist ein Fehler aufgetreten." & vbCrLf & vbCrLf & "Für weitere Einzelheiten schauen Sie in die Datei ""LogFile.elo"" oder kontaktieren Sie Ihren Systembetreuer." & vbCrLf & vbCrLf & "Fehlermodul: " & strErrMod & vbCrLf & "FehlerZeile: " & strErrLine & vbCrLf & "FehlerNr: " & strErrNr & vbCrLf & "Fehlerbeschreibung:" & vbCrLf & strErrDesc, MsgBoxStyle.Critical, "!!! ACHTUNG !!!")

	End Sub

End Class
