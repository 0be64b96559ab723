''' <summary>
''' The program's globals: the data connection, paths and language from config.cfg, the MDI
''' layout, the open child windows and the print choices shared between the print dialog and
''' the report.
''' </summary>
Module glob
    Public dbconn As OleDb.OleDbConnection
    Public gapppos As String = ""
    Public gdatapos As String = ""
    Public glanguageid As Integer = 0
    Public gappinuse As Integer = 0
    ' The dataversion.versionno this build needs; checkver waits while the data is older.
    Public datarequired As Integer = 1
    Public gverno As String = "1.0"

    Public gscalex As Double
    Public gwidth As Integer
    Public gheight As Integer
    Public gleftpos As Integer

    ' Child windows: formsopen counts them and openforms holds them, each late bound to its
    ' autoclose, poplang, width and height.
    Public formsopen As Integer = 0
    Public openforms(8) As Object
    Public autoclose As Boolean = False
    Public ff As FormFreezer
    Public updateflag As Integer = 0
    Public frontfrm As front
    Public syncfrm As sync
    Public nicofrm As nicodep
    Public nicotestfrm As nicotest
    Public trans As translate
    Public pdf As showdoc

    ' Report choices: printtype 1 is a patient's results, 2 the ambient readings in a date range.
    Public printtype As Integer = 1
    Public gdoc As String = ""
    Public gdatefrom As String = ""
    Public gdateto As String = ""
    Public printpatientid As Long
    Public g_hcp As Boolean = True
    Public g_pi As Boolean = True
    Public g_tr As Boolean = True
    Public g_gr As Boolean = True

    ' Criteria built by the AddTo* routines.
    Public argcount As Integer = 0
    Public mycriteria As String = ""
End Module
