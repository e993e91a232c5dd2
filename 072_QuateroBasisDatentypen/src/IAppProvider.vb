' Read-only contract exposing a byte code, global settings and a program-mode object.
Imports System.Windows.Forms

Public Interface IAppProvider
    ReadOnly Property Softwarehaus() As Byte
    ReadOnly Property Globals() As IGlobals
    ReadOnly Property ProgrammModus() As IProgrammModus
End Interface
