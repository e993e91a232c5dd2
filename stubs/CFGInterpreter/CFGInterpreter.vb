' STAND-IN: the interpreter that turns an export script into the DLL the export loads
' (<name>.dll in the current folder, class Quatero.CFGDLL.<name>.<name>). The script language of
' .cfg files is not to be had here: such a script is reported as not translatable, unless its DLL
' stands already. A .cs script is compiled with the C# compiler against Quatero.CFG.Basis.
Imports System.CodeDom.Compiler

Namespace Global.Quatero.CFG

    Public Class CFGInterpreter
        Private ReadOnly Datei As String

        Public Sub New(ByVal datei As String)
            Me.Datei = datei
        End Sub

        ''' <summary>Builds the DLL; "" when it stands afterwards, else the error text.</summary>
        Public Function convert() As String
            Dim dll As String = IO.Path.GetFileNameWithoutExtension(Datei).ToLower() & ".dll"
            If Datei.ToLower().EndsWith(".cs") Then
                Dim optionen As New CompilerParameters({"System.dll", "System.Data.dll", "System.Xml.dll", GetType(Quatero.CFG.Basis.CFGBasis).Assembly.Location}, dll)
                Dim ergebnis = New Microsoft.CSharp.CSharpCodeProvider().CompileAssemblyFromFile(optionen, Datei)
                If ergebnis.Errors.HasErrors Then Return String.Join(vbCrLf, ergebnis.Errors.Cast(Of CompilerError)().Select(Function(f) f.ToString()))
                Return ""
            End If
            If IO.File.Exists(dll) Then Return ""
            Return "Die Exportdatei " & IO.Path.GetFileName(Datei) & " kann hier nicht übersetzt werden."
        End Function
    End Class

End Namespace
