' The Zip pages: Save Zip, the listing of an archive and Expand.
Public Class ZipTests
    Inherits Ui

    ' Two files, one of them in a sub-folder, zipped with Maximal and a password, the sources removed.
    Private Function Zipped(ByVal f As Form1) As String
        ' MakeFile seeds its Random from the name's hash, so within one run a name always gets the
        ' same bytes. Tests that made the file beforehand can therefore compare against what was
        ' zipped.
        f.ListBox1.Items.Add(MakeFile("a.txt"))
        f.ListBox1.Items.Add(MakeFile(Path.Combine("sub", "b.bin"), 70000))
        ' Together, these four settings give the Maximal level, the password "secret" and removal
        ' of the sources, which the tests below check.
        f.ComboBox1.SelectedIndex = 3
        f.CheckBox1.Checked = True
        f.TextBox1.Text = "secret"
        f.CheckBox2.Checked = True
        ' MyZipFile is called with the target path directly, so no save dialog appears.
        f.MyZipFile(Path.Combine(Folder, "archive.zip"))
        Return Path.Combine(Folder, "archive.zip")
    End Function

    <Fact>
    Public Sub ZippedFilesExpandWithThePasswordToTheSameBytes()
        Dim f As Form1 = Page(0, 0)
        Dim a() As Byte = File.ReadAllBytes(MakeFile("a.txt"))
        Dim b() As Byte = File.ReadAllBytes(MakeFile(Path.Combine("sub", "b.bin"), 70000))
        Dim zip As String = Zipped(f)
        Assert.False(Exists("a.txt") Or Exists(Path.Combine("sub", "b.bin")))
        ' The archive is opened with SharpZipLib itself, to show that every entry is stored
        ' encrypted.
        Assert.All(New ICSharpCode.SharpZipLib.Zip.ZipFile(zip).Cast(Of ICSharpCode.SharpZipLib.Zip.ZipEntry)(), Sub(entry) Assert.True(entry.IsCrypted))

        f.TabControl2.SelectedIndex = 1
        f.TextBox2.Text = zip
        ' Listing the archive fills ListBox2 before Expand is clicked. The second argument is left
        ' empty.
        f.MyViewZipFile(zip, "")
        f.TextBox3.Text = "secret"
        ' With the same password, Expand must restore both files, including the one in the
        ' sub-folder.
        Click(f.Button6)
        Assert.Equal(a, Bytes("a.txt"))
        Assert.Equal(b, Bytes(Path.Combine("sub", "b.bin")))
        Assert.Contains("Action  - Zip extraction", f.TextBox5.Text)
    End Sub

    <Fact>
    Public Sub APasswordProtectedZipOnTheCommandLineListsItsEntries()
        ' The archive is made on another window. The window started with its path must list the
        ' entries even though they are encrypted.
        Dim zip As String = Zipped(Page(0, 0))
        Start(New String() {zip}, Sub(f)
                                      Assert.Equal(0, f.TabControl1.SelectedIndex)
                                      Assert.Equal(1, f.TabControl2.SelectedIndex)
                                      Assert.Equal(New Object() {"a.txt", "sub/b.bin"}, f.ListBox2.Items.Cast(Of Object)())
                                  End Sub)
    End Sub

    <Fact>
    Public Sub ExpandingTheSelectedEntryExtractsThatOneAlone()
        Dim b() As Byte = File.ReadAllBytes(MakeFile(Path.Combine("sub", "b.bin"), 70000))
        ' Opening sub-page 1 at once still works, because Zipped calls MyZipFile directly.
        Dim f As Form1 = Page(0, 1)
        f.TextBox2.Text = Zipped(f)
        f.MyViewZipFile(f.TextBox2.Text, "")
        f.TextBox3.Text = "secret"
        ' Index 1 is "sub/b.bin" in the listing order. Zipped removed a.txt, so its absence shows
        ' that MenuItem4 extracted only the selected entry.
        f.ListBox2.SelectedIndex = 1
        Click(f.MenuItem4)
        Assert.False(Exists("a.txt"))
        Assert.Equal(b, Bytes(Path.Combine("sub", "b.bin")))
    End Sub

    <Fact>
    Public Sub SaveZipWithAnEmptyListSaysNoFilesSelected()
        Dim f As Form1 = Page(0, 0)
        Assert.Equal(New String() {"No files selected!"}, Click(f.Button2))
    End Sub

    <Fact>
    Public Sub AddDirectoryFindsEveryFileBelowTheFolder()
        Dim files() As String = {MakeFile("a.txt"), MakeFile(Path.Combine("sub", "b.txt")), MakeFile(Path.Combine("sub", "deeper", "c.txt"))}
        Dim found As ArrayList = Page(0, 0).getallfiles(Folder)
        ' Both lists are sorted first, so getallfiles may return the three files, from three
        ' folder depths, in any order.
        Assert.Equal(files.OrderBy(Function(x) x), found.Cast(Of String)().OrderBy(Function(x) x))
    End Sub
End Class
