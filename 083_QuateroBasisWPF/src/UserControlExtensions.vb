' Adds an extension that fills an existing UserControl from a compiled BAML resource named by a
' relative URI, reaching non-public WPF members through reflection. The package part comes from
' Application, the pack base URI from BaseUriHelper sets the parser context so relative references
' inside the markup resolve, and XamlReader's BAML loader then populates the passed control as the
' root.
Imports System.Windows.Markup
Imports System.IO.Packaging
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Navigation
Imports Quatero.Basis

Module UserControlExtensions
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", "CA2201:DoNotRaiseReservedExceptionTypes")> _
    <System.Runtime.CompilerServices.Extension>
    Public Sub LoadViewFromUri(ByVal userControl As UserControl, ByVal baseUri As String)
        Try
            Dim resourceLocater As Uri = New Uri(baseUri, UriKind.Relative)

            Dim exprCa As System.Reflection.MethodInfo
            exprCa = GetType(Application).GetMethod("GetResourceOrContentPart", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static)

            Dim objPackagePart As PackagePart
            objPackagePart = CType(exprCa.Invoke(Nothing, New Object() {resourceLocater}), PackagePart)

            Dim streamInfo = objPackagePart.GetStream()

            Dim exprPropInfo As System.Reflection.PropertyInfo
            exprPropInfo = GetType(BaseUriHelper).GetProperty("PackAppBaseUri", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static)

            Dim objUri = New Uri(CType(exprPropInfo.GetValue(Nothing, Nothing), Uri), resourceLocater)

            Dim objParserContext = New ParserContext()
            objParserContext.BaseUri = objUri

            Dim exprMtdInfo As System.Reflection.MethodInfo
            exprMtdInfo = GetType(XamlReader).GetMethod("LoadBaml", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static)

            exprMtdInfo.Invoke(Nothing, New Object() {streamInfo, objParserContext, userControl, True})

        Catch ex As Exception
            ' Every failure, including a member the reflection lookup does not find, ends here and
            ' is only printed to debug output; the caller sees no exception.
            Debug.Print("UserControlExtensions Error: " & ex.Message)
        End Try
    End Sub
End Module
