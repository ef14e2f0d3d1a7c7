' The window: its start, bare or with a file, the log, File › Exit and the page switch.
Public Class WindowTests
    Inherits Ui

    ''' <summary>
    ''' Started with no arguments, the window must open on page 0 and sub-page 0, with both pictures
    ''' and the icon loaded.
    ''' </summary>
    <Fact>
    Public Sub StartsBareOnTheZipPageWithItsPicturesAndIcon()
        Start(New String() {}, Sub(f)
                                   Assert.Equal(0, f.TabControl1.SelectedIndex)
                                   Assert.Equal(0, f.TabControl2.SelectedIndex)
                                   Assert.NotNull(f.PictureBox1.Image)
                                   Assert.NotNull(f.PictureBox2.Image)
                                   Assert.NotNull(f.Icon)
                               End Sub)
    End Sub

    <Fact>
    Public Sub FileExitEndsTheProgram()
        ' The window is kept in a variable so it can be checked after Main returns. Start closes
        ' the window only if it is not already disposed.
        Dim ended As Form1 = Nothing
        Start(New String() {}, Sub(f)
                                   ended = f
                                   f.MenuItem7.PerformClick()
                               End Sub)
        Assert.False(ended.Visible)
    End Sub

    ''' <summary>
    ''' Both bars are set on page 3. Moving to page 5 must put both back to 0.
    ''' </summary>
    <Fact>
    Public Sub SwitchingPagesResetsTheProgressBars()
        Dim f As Form1 = Page(3)
        f.ProgressBar7.Value = 1
        f.ProgressBar3.Value = 1
        f.TabControl1.SelectedIndex = 5
        Assert.Equal(0, f.ProgressBar7.Value)
        Assert.Equal(0, f.ProgressBar3.Value)
    End Sub

    <Fact>
    Public Sub TheSavedLogIsShownAfterANewStart()
        Dim f As Form1 = Page(5)
        ' addlog stores the entry. A new Form1 must read it back into TextBox5, where "Target" is
        ' followed by two spaces.
        addlog(Now, "/data/a.txt", "No", "Zip compression", "/data/a.zip", ds, f)
        f.Dispose()

        Dim again As Form1 = Page(5)
        Assert.Contains("Source - /data/a.txt", again.TextBox5.Text)
        Assert.Contains("Target  - /data/a.zip", again.TextBox5.Text)
    End Sub

    <Fact>
    Public Sub TheLogKeepsTheLast50EntriesAcrossStarts()
        Dim f As Form1 = Page(5)
        For i As Integer = 1 To 50
            ' The 50 rows are written straight to the log file that Ui deletes around each test,
            ' as if an earlier run had saved them.
            ds.Tables(0).Rows.Add(Now, "saved" & i, "No", "BZip2 compression", "t")
        Next
        ds.WriteXml(Path.Combine(MyPath(), "zalterenZip_log.xml"))
        f.Dispose()

        f = Page(5)
        addlog(Now, "new", "No", "BZip2 compression", "t", ds, f)
        ' One more entry must push out the oldest, so the count stays at 50. The CRLF keeps
        ' "saved1" from also matching saved10 to saved19.
        Assert.Equal(50, ds.Tables(0).Rows.Count)
        Assert.DoesNotContain("Source - saved1" & vbCrLf, f.TextBox5.Text)
        Assert.Contains("Source - saved2" & vbCrLf, f.TextBox5.Text)
        Assert.Contains("Source - new" & vbCrLf, f.TextBox5.Text)
    End Sub
End Class
