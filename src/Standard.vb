' Holds shared calculator state read by RechnerTeilform, a parser for formatted amounts and an
' administrator check.
Imports System.Text

Module Standard
    Public MyHonorartafel As HoaiLib.Honorartafel
    Public MyHonorarberechnung As New HoaiLib.Honorarberechnung(My.Settings.HOAIAusgabe)
    Public MyRechnerForm As New RechnerForm
    Public MyProtection As New protection
    Public MyHonorarzone As HoaiLib.Honorarzone
    Public MyLeistungsphase As HoaiLib.Leistungsphase

    Declare Auto Function GetLongPathName Lib "kernel32.dll" (ByVal ShortPath As String, ByVal LongPath As System.Text.StringBuilder, ByVal Bufflen As Integer) As Integer

    ''' <summary>
    ''' Strips unit texts, drops every dot as a thousands separator, then turns commas into decimal
    ''' points for Val, so "1.234,56 €" becomes 1234.56. Converting commas first would lose the
    ''' decimal point.
    ''' </summary>
    Public Function GetValFromString(ByVal MyString As String) As Double
        MyString = Replace(MyString, "€", "")
        MyString = Replace(MyString, "DM", "")
        MyString = Replace(MyString, "%", "")
        MyString = Replace(MyString, "ha", "")
        MyString = Replace(MyString, "VE", "")
        MyString = Replace(MyString, ".", "")
        MyString = Replace(MyString, ",", ".")

        GetValFromString = Val(MyString)
    End Function

    Public Function UserIsAdmin() As Boolean
        Dim winPrinzip As System.Security.Principal.WindowsPrincipal
        winPrinzip = CType(My.User.CurrentPrincipal, System.Security.Principal.WindowsPrincipal)
        If winPrinzip.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator) = False Then Return False
        Return True
    End Function


End Module
