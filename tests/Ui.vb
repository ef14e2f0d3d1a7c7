' Drives Form1 the way a user does: the window shown as startapp.Main shows it, message
' boxes answered with OK, files made and read in a folder of each test's own.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class Ui
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly LogFile As String = Path.Combine(MyPath(), "zalterenZip_log.xml")

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        File.Delete(LogFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
        Directory.Delete(Folder, True)
        File.Delete(LogFile)
    End Sub

    ' A file of the test's folder with some bytes of its own.
    Protected Function MakeFile(ByVal name As String, Optional ByVal size As Integer = 3000) As String
        Dim filename As String = Path.Combine(Folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(filename))
        Dim data(size - 1) As Byte
        Call New Random(name.GetHashCode()).NextBytes(data)
        File.WriteAllBytes(filename, data)
        Return filename
    End Function

    Protected Function Bytes(ByVal name As String) As Byte()
        Return File.ReadAllBytes(Path.Combine(Folder, name))
    End Function

    Protected Function Exists(ByVal name As String) As Boolean
        Return File.Exists(Path.Combine(Folder, name))
    End Function

    ' Form1 shown on the page given by the indices of TabControl1 and of its sub-pages.
    Protected Function Page(ByVal main As Integer, Optional ByVal sub_page As Integer = 0) As Form1
        Dim f As New Form1
        f.Show()
        f.TabControl1.SelectedIndex = main
        Dim pages As TabControl = f.TabControl1.SelectedTab.Controls.OfType(Of TabControl)().FirstOrDefault()
        If pages IsNot Nothing Then pages.SelectedIndex = sub_page
        Return f
    End Function

    ' Clicks the control and answers every message box that it opens with OK; returns their texts.
    Protected Function Click(ByVal control As Object) As List(Of String)
        Dim shown As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                    shown.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.DialogResult = DialogResult.OK
                Next
            End Sub
        timer.Start()
        Try
            control.PerformClick()
        Finally
            timer.Dispose()
        End Try
        Return shown
    End Function

    ' Runs startapp.Main with args, hands its window to look at once it runs, then ends it.
    Protected Sub Start(ByVal args() As String, ByVal look As Action(Of Form1))
        Dim timer As New Timer With {.Interval = 100}
        Dim failure As Exception = Nothing
        Dim shown As Boolean = False
        AddHandler timer.Tick,
            Sub()
                timer.Stop()
                shown = True
                Dim f As Form1 = Application.OpenForms.OfType(Of Form1)().Last()
                Try
                    look(f)
                Catch ex As Exception
                    failure = ex
                End Try
                If Not f.IsDisposed Then f.Close()
            End Sub
        timer.Start()
        Main(args)
        timer.Dispose()
        Assert.True(shown, "no window was shown")
        If failure IsNot Nothing Then Throw failure
    End Sub
End Class
