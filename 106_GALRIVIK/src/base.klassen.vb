' Declares shared enumerations and holds no logic. Members without explicit values count from 0 in
' declaration order, so inserting a member shifts every later value, while the enums with explicit
' values keep fixed numbers.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports Quatero.Artikel

Public Enum TypMWSTArt
    NichtDefiniert
    Halb
    Voll
    Ohne
End Enum

''' <summary>
''' Picture values are spaced 10000 apart rather than being single bits, and Standard is 0.
''' </summary>
Public Enum MessageBoxStyle
    Standard = &H0
    PictureCritical = 30000
    PictureExclamation = 20000
    PictureInformation = 10000
End Enum

Public Enum Printformat
    A4 = 0
    A5 = 1
End Enum

Public Enum OrderStatus
    OffeneBestellung = 0
    Bestellt = 1
    Geliefert = 2
End Enum

Public Enum QuailifierPreisELS
    Abonnementpreis
    FreierPreis
    GebundenerLadenpris
    Subskriptionspreis
    Vorbestelltpreis
    UNBEKANNT
End Enum

Public Enum BelletraWebserviceSuchtyp
    Angebote
    Gesuche
End Enum


#Region "Datenbankkonfiguration (Einstellungen für externe Datenbanken)"
Public Enum UseDBArt
    Deaktiviert = 0
    Aktiv = 1
    Manuell = 2
    Passiv = 3
End Enum

Public Enum RegisterDB
    Keine = 0
    KNV = 1
    KOE = 2
    Bratavan = 3
    Umbreit = 4
    VLB = 5
End Enum
#End Region

#Region "Notizzettelaktivierung unterhalb Registercontrol"
''' <summary>
''' Numbering starts at 1, so an unset variable of this type, which holds 0, matches no member.
''' </summary>
Public Enum NotizzetelPfad
    GlobaleNotizzettel = 1
    LokaleNotizzettel = 2
End Enum
#End Region

Public Enum ZoomMode
    ZoomIn
    ZoomOut
End Enum

#Region "Offene Bestellungen"
Public Enum WareneingangTyp
    Lieferschein
    Rechnung
    ELS
End Enum
#End Region

''' <summary>
''' Values match the Win32 ShowWindow command codes, and Maximize and ShowMaximized both equal 3.
''' </summary>
Public Enum ShowWindowEnum As UInteger
    Hide = &H0
    ShowNormal = &H1
    ShowMinimized = &H2
    ShowMaximized = &H3
    Maximize = &H3
    ShowNormalNoActivate = &H4
    Show = &H5
    Minimize = &H6
    ShowMinNoActivate = &H7
    ShowNoActivate = &H8
    Restore = &H9
    ShowDefault = &HA
    ForceMinimized = &HB
End Enum
