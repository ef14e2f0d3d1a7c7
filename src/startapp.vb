' Starts the program and keeps its activity log. Main opens Form1 on a tab chosen from the file
' extension of the first argument, fills in that tab's fields and then runs the form's message
' loop. The log is a five-column DataSet held in the shared field ds. loadlog must build it before
' addlog, which appends a row, keeps the table near 50 entries, rewrites the XML file next to the
' program and redraws the log text through showlog.
Imports Gestaltech.UncommonDialog
Module startapp

#Region " Win32 APIs for registry and file-extension association "

    ''' <summary>
    ''' Predefined root key handles, passed as hKey to the registry functions declared below.
    ''' </summary>
    Private Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Private Const HKEY_CURRENT_CONFIG As Integer = &H80000005
    Private Const HKEY_CURRENT_USER As Integer = &H80000001
    Private Const HKEY_DYN_DATA As Integer = &H80000006
    Private Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Private Const HKEY_PERFORMANCE_DATA As Integer = &H80000004
    Private Const HKEY_USERS As Integer = &H80000003

    ''' <summary>
    ''' Access-right masks for the samDesired argument; KEY_EXECUTE and KEY_READ have the same
    ''' value.
    ''' </summary>
    Private Const KEY_ALL_ACCESS As Integer = &HF003F
    Private Const KEY_CREATE_LINK As Integer = &H20
    Private Const KEY_CREATE_SUB_KEY As Integer = &H4
    Private Const KEY_ENUMERATE_SUB_KEYS As Integer = &H8
    Private Const KEY_EXECUTE As Integer = &H20019
    Private Const KEY_NOTIFY As Integer = &H10
    Private Const KEY_QUERY_VALUE As Integer = &H1
    Private Const KEY_READ As Integer = &H20019
    Private Const KEY_SET_VALUE As Integer = &H2
    Private Const KEY_WRITE As Integer = &H20006

    ''' <summary>
    ''' Both registry functions are bound to coredll.dll, the core system library of Windows CE.
    ''' </summary>
    Public Declare Function RegCreateKeyEx Lib "coredll.dll" _
    (ByVal hKey As Integer, _
    ByVal lpSubKey As String, _
    ByVal Reserved As Integer, _
    ByVal lpClass As String, _
    ByVal dwOptions As Integer, _
    ByVal samDesired As Integer, _
    ByVal lpSecurityAttributes As Integer, _
    ByVal phkResult As Integer, _
    ByVal lpdwDisposition As Integer) As Integer

    Public Declare Function RegSetValueEx Lib "coredll.dll" _
    (ByVal hKey As Integer, _
    ByVal lpValueName As String, _
    ByVal Reserved As Integer, _
    ByVal dwType As Integer, _
    ByVal lpData As String, _
    ByVal cbData As Integer) As Integer

#End Region

    ''' <summary>
    ''' Created by loadlog and then passed to addlog and showlog, so loadlog has to run first.
    ''' </summary>
    Public ds As DataSet ' to save the log

#Region " 'Main' subroutine (checks the arguments recieved) "
    ''' <summary>
    ''' Each branch calls Show before setting controls, so the form exists before its tabs and
    ''' fields are changed. An argument with none of the listed extensions matches no branch, so
    ''' Main returns without showing a form.
    ''' </summary>
    Public Sub Main(ByVal args() As String)
        ' if no argument is received
        If args.Length = 0 Then
            Dim f As New Form1
            f.Show()
            Application.Run(f)
            ' if a zip file is received
        ElseIf LCase(Microsoft.VisualBasic.Right(args(0), 4)) = ".zip" Then
            Dim f As New Form1
            f.Show()
            f.TabControl1.SelectedIndex = 0
            f.TabControl2.SelectedIndex = 1
            f.TextBox2.Text = args(0)
            ' The zip listing is produced right away, using whatever TextBox3 currently holds as
            ' the second argument.
            f.MyViewZipFile(f.TextBox2.Text, f.TextBox3.Text)
            Application.Run(f)
            ' if a tar.gz archive is received
        ElseIf LCase(Microsoft.VisualBasic.Right(args(0), 7)) = ".tar.gz" Then
            Dim f As New Form1
            f.Show()
            f.TabControl1.SelectedIndex = 2
            f.TabControl3.SelectedIndex = 1
            f.TextBox4.Text = args(0)
            f.show_tar_archive(f.TextBox4.Text)
            Application.Run(f)
            ' if a tar archive is received
        ElseIf LCase(Microsoft.VisualBasic.Right(args(0), 4)) = ".tar" Then
            Dim f As New Form1
            f.Show()
            f.TabControl1.SelectedIndex = 2
            f.TabControl3.SelectedIndex = 1
            f.TextBox4.Text = args(0)
            f.show_tar_archive(f.TextBox4.Text)
            Application.Run(f)
            ' if the argument is a gzip file
        ElseIf LCase(Microsoft.VisualBasic.Right(args(0), 3)) = ".gz" Then
            Dim f As New Form1
            f.Show()
            f.TabControl1.SelectedIndex = 1
            f.TabControl4.SelectedIndex = 1
            ' For gzip and bzip input, the file is only queued in the list box and no action runs
            ' yet.
            f.ListBox6.Items.Add(args(0))
            Application.Run(f)
            ' if the argument is a bzip file
        ElseIf LCase(Microsoft.VisualBasic.Right(args(0), 3)) = ".bz" Or LCase(Microsoft.VisualBasic.Right(args(0), 4)) = ".bz2" Then
            Dim f As New Form1
            f.Show()
            f.TabControl1.SelectedIndex = 3
            f.TabControl5.SelectedIndex = 1
            f.ListBox8.Items.Add(args(0))
            Application.Run(f)
            ' if the argument is a tea file
        ElseIf LCase(Microsoft.VisualBasic.Right(args(0), 4)) = ".tea" Then
            Dim f As New Form1
            f.Show()
            f.TabControl1.SelectedIndex = 4
            f.TabControl6.SelectedIndex = 1
            f.TextBox9.Text = args(0)
            ' For the TEA and XTEA branches, the radio button is the only difference between them;
            ' no action runs at start-up.
            f.RadioButton4.Checked = True
            Application.Run(f)
            ' if the argument is an XTea file
        ElseIf LCase(Microsoft.VisualBasic.Right(args(0), 5)) = ".xtea" Then
            Dim f As New Form1
            f.Show()
            f.TabControl1.SelectedIndex = 4
            f.TabControl6.SelectedIndex = 1
            f.TextBox9.Text = args(0)
            f.RadioButton3.Checked = True
            Application.Run(f)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Uses the directory of the executing assembly's first module, so the log file sits next to
    ''' the program file.
    ''' </summary>
    Public Function MyPath() As String ' returns the application path
        MyPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
    End Function

    Public Sub addlog(ByVal logtime As Date, ByVal from As String, ByVal deleted As String, ByVal action As String, ByVal tofile As String, ByRef dss As DataSet, ByVal frm1 As Form1)
        Dim drow As DataRow

        ' Values go in by position and must follow the column order created in loadlog. The Date
        ' is stored in a string column.
        drow = dss.Tables(0).NewRow
        drow.Item(0) = logtime
        drow.Item(1) = from
        drow.Item(2) = deleted
        drow.Item(3) = action
        drow.Item(4) = tofile

        dss.Tables(0).Rows.Add(drow)

        ' Limit the log entries to 50 lines
        If dss.Tables(0).Rows.Count > 50 Then
            dss.Tables(0).Rows(0).Delete()
        End If
        ' Writes data to XML file
        dss.WriteXml(MyPath() & "\zalterenZip_log.xml")

        showlog(dss, frm1)
    End Sub

    ''' <summary>
    ''' Creates the log with the five columns that addlog fills, loads the one saved beside the
    ''' program and shows it.
    ''' </summary>
    Public Sub loadlog(ByVal frm1 As Form1)
        ds = New DataSet("zalterenZip_log")
        ds.Tables.Add("entry")
        For Each column As String In New String() {"time", "source", "deleted", "action", "target"}
            ds.Tables(0).Columns.Add(column)
        Next
        ' With no saved file the log starts empty. The columns are added before the read so that
        ' addlog and showlog can index them 0 to 4.
        If System.IO.File.Exists(MyPath() & "\zalterenZip_log.xml") Then ds.ReadXml(MyPath() & "\zalterenZip_log.xml")
        showlog(ds, frm1)
    End Sub

    Public Sub showlog(ByVal dss As DataSet, ByVal frm1 As Form1)
        ' Clears the box first, because the loop rebuilds the full text from every row.
        frm1.TextBox5.Text = ""

        For Each r As DataRow In dss.Tables(0).Rows
            frm1.TextBox5.Text += r(0) & vbCrLf & "   Source - " & r(1) & vbCrLf & "   Deleted - " & r(2) & vbCrLf & "   Action  - " & r(3) & vbCrLf & "   Target  - " & r(4) & vbCrLf & "**********************************" & vbCrLf & vbCrLf
        Next
    End Sub
#Region " Functions to show or hide the wait cursor "
    Public Sub showcursor()
        ' Callers pair this with hidecursor, which sets Cursor.Current back to the default cursor.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    End Sub
    Public Sub hidecursor()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
#End Region

End Module
