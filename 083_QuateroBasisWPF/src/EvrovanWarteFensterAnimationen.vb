''' <summary>
''' The animation shown in the wait window (EvrovanWarteFensterView). Values without an image of
''' their own show the Status animation.
''' </summary>
Public Enum EvrovanWarteFensterAnimationen
    Status
    Download
    Upload
    Filecopy
    Filedelete
    FiledeleteR
    Filemove
    FileNuke
    FindFile
    GlobeGifAnimate
    HomeNetWork01
    HomeNetWork02
    TelCompTrans
    ScannerCompTrans
    Fax
    FaxComp
    Update01
    Update02
    AugenDauerLeEr
    rund
    Fortlaufend
    ProgressBar
    Warte
    Backup
End Enum
