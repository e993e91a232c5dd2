''' <summary>
''' How a time booking is entered (setting grpStundenberechnung of the time recording, whose radio
''' buttons store 1, 2 and 3): begin and end time, a number of hours, or the target time as actual.
''' </summary>
Public Enum ZeitErfBuchungsTypen
    AnfangsEndzeit = 1
    Arbeitsstunden = 2
    SollGleichIst = 3
End Enum
