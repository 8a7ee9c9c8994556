''' <summary>
''' State shared by all windows: settings, filters, band plan and incoming text from the node.
''' </summary>
Module Globala
    ' The program's file path. A second copy of the program switches to path2 (CheckForExistingInstance).
    Public path1 As String = "c:\contest475\"
    Public path2 As String = "c:\contest475\app2\"

    ' contest475.ini: 1 call, 4 password, 5 server, 6 port, 7 login call, 8 IPv6
    Public def(8) As Object
    Public installningardxcluster(22) As Object
    Public band(16) As Object
    Public smtp(50) As Object
    Public smprefix(13) As String
    Public ferg(20) As Color

    Public filtercall(1000) As String
    Public filtercallnr As Integer
    Public filtercallband(1000, 21) As String
    Public filtercallbandnr As Integer
    Public callblocked(1000, 2) As String
    Public callblockednr As Integer
    Public gridfilter(500) As String
    Public gridfilternr As Integer
    Public bandplan(500, 5) As String
    Public bandplannr As Integer
    Public ft8frq(50) As String
    Public nrft8frq As Integer
    Public loginstat(10000, 3) As String
    Public loginstatnr As Integer
    Public logonscript(100) As String
    Public logonscriptnr As Integer
    Public sendtxt(11) As String
    Public sendtxtnr As Integer
    Public CC11(20) As String

    ' inn collects the text from the node, wd counts silent seconds (watchdog).
    Public inn As String
    Public wd As Integer
    Public callfiltertraff As Integer
    Public gridfiltertraff As Integer
    Public terminalmode As Integer
    Public chatgroup As String
    Public kpv As String
    Public startup As Integer = 1
End Module
