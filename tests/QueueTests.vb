' The GZip, Tar and BZip2 pages: a queue of files compressed, then expanded again.
Public Class QueueTests
    Inherits Ui

    ''' <summary>
    ''' Runs with the remove boxes CheckBox7 and CheckBox8 both on and both off. The Exists checks
    ''' then expect the sources to be gone or kept to match.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub BZip2CompressThenExpandGivesBackTheSameBytes(ByVal remove As Boolean)
        Dim a() As Byte = File.ReadAllBytes(MakeFile("a.txt"))
        ' A second, much larger file, so the queue holds files of two sizes.
        Dim b() As Byte = File.ReadAllBytes(MakeFile("b.bin", 300000))
        Dim f As Form1 = Page(3, 0)
        f.ListBox7.Items.Add(Path.Combine(Folder, "a.txt"))
        f.ListBox7.Items.Add(Path.Combine(Folder, "b.bin"))
        f.CheckBox7.Checked = remove
        ' The whole queue ends with a single message box, not one box per file.
        Assert.Equal(New String() {"Compression finished"}, Click(f.Button19))
        Assert.Equal(Not remove, Exists("a.txt"))
        Assert.Equal(Not remove, Exists("b.bin"))

        f.TabControl5.SelectedIndex = 1
        ' Each compressed name is its source name plus ".bz". The expand queue is given these
        ' names and must restore the originals beside them.
        f.ListBox8.Items.Add(Path.Combine(Folder, "a.txt.bz"))
        f.ListBox8.Items.Add(Path.Combine(Folder, "b.bin.bz"))
        f.CheckBox8.Checked = remove
        Assert.Equal(New String() {"Finished expanding"}, Click(f.Button22))
        Assert.Equal(a, Bytes("a.txt"))
        Assert.Equal(b, Bytes("b.bin"))
        Assert.Equal(Not remove, Exists("a.txt.bz"))
        ' TextBox5 shows the log, and an expansion adds an entry whose action names BZip2.
        Assert.Contains("Action  - BZip2 extraction", f.TextBox5.Text)
    End Sub

    <Fact>
    Public Sub AnEmptyBZip2QueueSaysNoFilesSelectedAndChangesNothing()
        Dim f As Form1 = Page(3, 0)
        Assert.Equal(New String() {"No files selected!"}, Click(f.Button19))
        f.TabControl5.SelectedIndex = 1
        Assert.Equal(New String() {"No files selected!"}, Click(f.Button22))
        ' Neither an empty compress queue nor an empty expand queue may create files in the folder
        ' or add a row to the log table ds.Tables(0).
        Assert.Empty(Directory.GetFileSystemEntries(Folder))
        Assert.Equal(0, ds.Tables(0).Rows.Count)
    End Sub

    ''' <summary>
    ''' Runs with a ".bz2" name and with an upper-case ".BZ" name. Both must reach the BZip2 expand
    ''' page, so the suffix check takes either form and ignores case.
    ''' </summary>
    <Theory>
    <InlineData("a.txt.bz2")>
    <InlineData("A.TXT.BZ")>
    Public Sub ABZip2FileOnTheCommandLineIsQueuedForExpanding(ByVal name As String)
        Dim bz As String = MakeFile(name)
        Start(New String() {bz}, Sub(f)
                                     Assert.Equal(3, f.TabControl1.SelectedIndex)
                                     Assert.Equal(1, f.TabControl5.SelectedIndex)
                                     ' The expand queue must hold exactly the one path from the
                                     ' command line.
                                     Assert.Equal(New Object() {bz}, f.ListBox8.Items.Cast(Of Object)())
                                 End Sub)
    End Sub

    ''' <summary>
    ''' No checkbox is set here, so the form's own defaults apply. The assertions expect the source
    ''' to be removed after compression and the ".gz" file after expansion.
    ''' </summary>
    <Fact>
    Public Sub GZipCompressThenExpandGivesBackTheSameBytes()
        Dim a() As Byte = File.ReadAllBytes(MakeFile("a.txt"))
        Dim f As Form1 = Page(1, 0)
        f.ListBox5.Items.Add(Path.Combine(Folder, "a.txt"))
        Assert.Equal(New String() {"Compression finished"}, Click(f.Button15))
        Assert.False(Exists("a.txt"))

        f.TabControl4.SelectedIndex = 1
        f.ListBox6.Items.Add(Path.Combine(Folder, "a.txt.gz"))
        Assert.Equal(New String() {"Finished expanding"}, Click(f.Button16))
        Assert.Equal(a, Bytes("a.txt"))
        Assert.False(Exists("a.txt.gz"))
        Assert.Contains("Action  - GZip extraction", f.TextBox5.Text)
    End Sub

    ''' <summary>
    ''' The path must land on page 1, sub-page 1, as the only item in ListBox6.
    ''' </summary>
    <Fact>
    Public Sub AGZipFileOnTheCommandLineIsQueuedForExpanding()
        Dim gz As String = MakeFile("a.txt.gz")
        Start(New String() {gz}, Sub(f)
                                     Assert.Equal(1, f.TabControl1.SelectedIndex)
                                     Assert.Equal(1, f.TabControl4.SelectedIndex)
                                     Assert.Equal(New Object() {gz}, f.ListBox6.Items.Cast(Of Object)())
                                 End Sub)
    End Sub

    ''' <summary>
    ''' Runs with a lower-case and an upper-case name, so recognising a tar.gz on the command line
    ''' must ignore case.
    ''' </summary>
    <Theory>
    <InlineData("both.tar.gz")>
    <InlineData("BOTH.TAR.GZ")>
    Public Sub ATarGzListsItsEntriesOnTheCommandLineAndExpandsToTheSameBytes(ByVal name As String)
        Dim a() As Byte = File.ReadAllBytes(MakeFile("a.txt"))
        Dim b() As Byte = File.ReadAllBytes(MakeFile(Path.Combine("sub", "b.bin"), 70000))
        Dim f As Form1 = Page(2, 0)
        f.ListBox3.Items.Add(Path.Combine(Folder, "a.txt"))
        f.ListBox3.Items.Add(Path.Combine(Folder, "sub", "b.bin"))
        ' With CheckBox3 off and CheckBox4 on, the assertion below expects a.txt to survive
        ' create_tar_archive.
        f.CheckBox3.Checked = False
        f.CheckBox4.Checked = True
        Dim tar As String = Path.Combine(Folder, name)
        f.create_tar_archive(tar)
        Assert.True(Exists("a.txt"))

        Start(New String() {tar}, Sub(started)
                                      Assert.Equal(2, started.TabControl1.SelectedIndex)
                                      Assert.Equal(1, started.TabControl3.SelectedIndex)
                                      ' The listing shows entry names relative to the test folder,
                                      ' with "/" as the separator even for the file in "sub".
                                      Assert.Equal(New Object() {"a.txt", "sub/b.bin"}, started.ListBox4.Items.Cast(Of Object)())
                                  End Sub)

        ' The sources are deleted first, so the byte comparisons can only pass if the files come
        ' out of the archive.
        File.Delete(Path.Combine(Folder, "a.txt"))
        Directory.Delete(Path.Combine(Folder, "sub"), True)
        f.TabControl3.SelectedIndex = 1
        f.TextBox4.Text = tar
        f.show_tar_archive(tar)
        Assert.Equal(New String() {"Finished expanding"}, Click(f.Button11))
        Assert.Equal(a, Bytes("a.txt"))
        Assert.Equal(b, Bytes(Path.Combine("sub", "b.bin")))
    End Sub
End Class
