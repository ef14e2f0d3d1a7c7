' The Crypto pages: a file encrypted with TEA or XTEA and decrypted again.
Public Class CryptoTests
    Inherits Ui

    ''' <summary>
    ''' Runs once per cipher. The extension decides whether RadioButton2 on the encrypt page and
    ''' RadioButton3 on the decrypt page are checked, so both halves use the same cipher.
    ''' </summary>
    <Theory>
    <InlineData(".tea")>
    <InlineData(".xtea")>
    Public Sub AnEncryptedFileDecryptsWithThePasswordToTheSameBytes(ByVal extension As String)
        ' 10001 bytes is not a whole number of 8-byte blocks, so the round trip has to cut the
        ' data back to its exact length.
        Dim a() As Byte = File.ReadAllBytes(MakeFile("a.bin", 10001))
        Dim f As Form1 = Page(4, 0)
        f.TextBox6.Text = Path.Combine(Folder, "a.bin")
        f.TextBox7.Text = "secret"
        f.RadioButton2.Checked = extension = ".xtea"
        ' Click answers every message box with OK and returns their texts, so exactly two boxes
        ' must appear during encryption.
        Assert.Equal(2, Click(f.Button26).Count)
        Assert.False(Exists("a.bin"))
        Assert.NotEqual(a, Bytes("a.bin" & extension))

        ' Sub-page 1 of TabControl6 is the decrypt page. It is given the encrypted name, and the
        ' plain name must come back.
        f.TabControl6.SelectedIndex = 1
        f.TextBox9.Text = Path.Combine(Folder, "a.bin" & extension)
        f.TextBox8.Text = "secret"
        f.RadioButton3.Checked = extension = ".xtea"
        Click(f.Button27)
        Assert.Equal(a, Bytes("a.bin"))
        Assert.False(Exists("a.bin" & extension))
        ' The trailing CRLF pins the whole target path in the log, not just its start.
        Assert.Contains("Target  - " & Path.Combine(Folder, "a.bin") & vbCrLf, f.TextBox5.Text)
    End Sub

    <Fact>
    Public Sub AnEmptyPasswordSaysNoPasswordSetAndLeavesTheFileAlone()
        Dim a() As Byte = File.ReadAllBytes(MakeFile("a.bin"))
        Dim f As Form1 = Page(4, 0)
        f.TextBox6.Text = Path.Combine(Folder, "a.bin")
        ' TextBox7 is left empty, so the only box shown must be this one, and nothing may be
        ' written or removed.
        Assert.Equal(New String() {"No password set!"}, Click(f.Button26))
        Assert.Equal(a, Bytes("a.bin"))
        Assert.False(Exists("a.bin.tea"))
    End Sub

    <Fact>
    Public Sub AnXteaFileOnTheCommandLineOpensOnDecryptWithXteaChosen()
        ' The file holds random bytes, so the only thing under test is how the window reads the
        ' ".xtea" name on the command line.
        Dim xtea As String = MakeFile("a.bin.xtea")
        Start(New String() {xtea}, Sub(f)
                                       Assert.Equal(4, f.TabControl1.SelectedIndex)
                                       Assert.Equal(1, f.TabControl6.SelectedIndex)
                                       Assert.Equal(xtea, f.TextBox9.Text)
                                       Assert.True(f.RadioButton3.Checked)
                                   End Sub)
    End Sub
End Class
