' Stand-in for Softgroup.NetSubclass's License: keeps the three values the program sets and
' checks nothing.
Public NotInheritable Class License
    Public Shared Property LicenseName As String
    Public Shared Property LicenseUser As String
    Public Shared Property LicenseKey As String
End Class
