''' <summary>Where a grid column filter applies: a DataTable view or a list of EvrovanUIModel objects.</summary>
Public Enum EvrovanColumnFilterSourceTyp
    Datatable
    EvrovanUIModel
End Enum

''' <summary>The filters offered for a text column (flags, combined with Or).</summary>
<Flags>
Public Enum EvrovanColumnStringFilter
    gleich = 1
    enthält = 2
    fängtanMit = 4
    endetMit = 8
End Enum

''' <summary>The filters offered for a number column (flags).</summary>
<Flags>
Public Enum EvrovanColumnZahlFilter
    gleich = 1
    ungleich = 2
    größer = 4
    größerGleich = 8
    kleiner = 16
    kleinerGleich = 32
End Enum

''' <summary>The filters offered for a date column (flags).</summary>
<Flags>
Public Enum EvrovanColumnDateFilter
    gleich = 1
    ungleich = 2
    vorher = 4
    vorherGleich = 8
    später = 16
    späterGleich = 32
End Enum

''' <summary>The filters offered for a check box or image column (flags).</summary>
<Flags>
Public Enum EvrovanColumnBilderUCheckFilter
    gleich = 1
    ungleich = 2
End Enum

''' <summary>The kind of filter an EvrovanUIModelFilterAttribute gives its column.</summary>
Public Enum EvrovanFilterHauptTypen
    Text
    Zahl
    Check
    Datum
    Bild
End Enum

''' <summary>
''' Every filter of every kind, as flags; alleString is all text filters. The bits of the
''' comparisons that several kinds share are the same.
''' </summary>
<Flags>
Public Enum EvrovanAlleFilter
    gleich = 1
    ungleich = 2
    enthält = 4
    fängtanMit = 8
    endetMit = 16
    größer = 32
    größerGleich = 64
    kleiner = 128
    kleinerGleich = 256
    vorher = 512
    vorherGleich = 1024
    später = 2048
    späterGleich = 4096
    alleString = gleich Or enthält Or fängtanMit Or endetMit
End Enum
