' Lets other code drive a main form, reading and setting its window states and visibility,
' activating it, and showing an Adresse or an Adresse's tree element by ID.
Imports Quatero.Adressen.Allgemein
Imports System.Windows.Forms


Public Interface IKDMainFormBase
    Property EvrovanFormLastWindowState() As FormWindowState
    Property WindowState() As FormWindowState
    Property Visible() As Boolean
    Sub ShowAdresse(Adr As Adresse)
    Sub ShowBaumElement(Adr As Adresse, BaumID As Integer)
    Sub Activate()
End Interface
