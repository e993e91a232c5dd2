''' <summary>
''' The string helpers of the Quatero base, with the LiBraS additions.
''' </summary>
Public Class UtilString
    Inherits Quatero.Basis.Datentypen.UtilString

    ''' <summary>
    ''' The current time as part of a file name or a reference, e.g. "20261214_133722" (with
    ''' mitTrennzeichen), "2026-12-14 13.37.22" style separators with mitTrennzeichenImmer, and the
    ''' milliseconds appended with mitMillisekunden.
    ''' </summary>
    Shared Function getDateStringForFilename(Optional ByVal mitTrennzeichen As Boolean = True, Optional ByVal mitTrennzeichenImmer As Boolean = False, Optional ByVal mitMillisekunden As Boolean = False) As String
        Dim Jetzt As Date = DateTime.Now
        Dim T As String = If(mitTrennzeichenImmer, "-", "")
        Dim Z As String = If(mitTrennzeichenImmer, ".", "")
        Dim datestr As String = Jetzt.ToString("yyyy") & T & Jetzt.ToString("MM") & T & Jetzt.ToString("dd")
        If mitTrennzeichen Then datestr &= "_"
        datestr &= Jetzt.ToString("HH") & Z & Jetzt.ToString("mm") & Z & Jetzt.ToString("ss")
        If mitMillisekunden Then datestr &= Z & Jetzt.ToString("fff")
        Return datestr
    End Function
End Class
