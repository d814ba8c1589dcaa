Imports System.Net
Imports GDMenu_Texture_Manager

''' <summary>
''' Each test gets a new instance, so Bin is a fresh random .bin name in the temp folder. Main is
''' the program's default main window, which every test shares.
''' </summary>
Public Class Form1Tests
    ''' <summary>The program's main window, the default instance that Form5 reads the theme path from.</summary>
    Private ReadOnly Main As Form1 = GDMenu_Texture_Manager.My.Forms.Form1
    Private ReadOnly Bin As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".bin")

    <Fact>
    Public Sub StartOpensTheMainWindowWithBothButtons()
        Dim buttons As String() = Nothing
        ' This timer ticks inside the message loop that MyApplication.Main starts below. It
        ' records the shown window's texts and then closes the window, and closing it is what lets
        ' Main return.
        Dim watcher As New Timer With {.Interval = 200}
        AddHandler watcher.Tick, Sub()
                                     Dim shown = Application.OpenForms.OfType(Of Form1).FirstOrDefault()
                                     If shown Is Nothing Then Return
                                     ' The last entry checks that the window the program started
                                     ' is the same default instance that the other tests drive
                                     ' through Main.
                                     buttons = {shown.Text, shown.Button1.Text, shown.Button2.Text, (shown Is Main).ToString}
                                     shown.Close()
                                 End Sub
        watcher.Start()
        GDMenu_Texture_Manager.My.MyApplication.Main({})
        Assert.Equal({"GDMenu Texture Manager", "ReadMe", "Games Per Page", "True"}, buttons)
    End Sub

    Private Function ReadMe() As String
        Main.Show()
        Main.Button1.PerformClick()
        Return Application.OpenForms.OfType(Of Form2).Single().HelpText.Text
    End Function

    <Fact>
    Public Sub ReadMeShowsTheOnlineText()
        Assert.StartsWith("GDMenu Texture Manager - ReadMe", ReadMe())
    End Sub

    <Fact>
    Public Sub ReadMeShowsTheBuiltInStepsWhenTheDownloadFails()
        ' Every HTTPS certificate is refused, so the ReadMe download cannot succeed and Form2 must
        ' show its built-in text instead.
        ServicePointManager.ServerCertificateValidationCallback = Function() False
        Assert.StartsWith("Welcome to GDMenu Theme Manager for GDMenu v0.6", ReadMe())
    End Sub

    ''' <summary>Names Bin, a theme .bin of zero bytes, through the main window and opens Games Per Page on it with the given values.</summary>
    Private Function GamesPerPage(games As String, width As String) As Form5
        ' New Byte(&H6FFF) holds &H7000 zero bytes, so every offset checked below lies inside the
        ' file, and any byte the form does not write stays zero.
        File.WriteAllBytes(Bin, New Byte(&H6FFF) {})
        Main.Show()
        ' Mono's dialog opens in the folder last used, which may be gone; the typed path is only taken from a real folder.
        Main.SaveFileDialog1.InitialDirectory = Path.GetTempPath()
        ' The save dialog's filename box still shows the offered NEW-THEME.BIN. Replacing that
        ' text with Bin makes the accept button name Bin as the theme file.
        AnswerWith(Sub(dialog) dialog.Controls.OfType(Of ComboBox).Single(Function(box) box.Text = "NEW-THEME.BIN").Text = Bin)
        Main.Button2.PerformClick()
        Dim form = Application.OpenForms.OfType(Of Form5).Single()
        form.TextBox1.Text = games
        form.TextBox2.Text = width
        ' Form5 shows the typed count in hex, so "18" becomes "12", and waiting for that proves
        ' the form has taken the count. For an empty count OrElse skips Hex, which cannot convert
        ' "".
        WaitFor(Function() games = "" OrElse form.Label2.Text = Hex(games))
        Return form
    End Function

    <Fact>
    Public Sub GamesPerPageWritesTheCountItsNegativeItsDoubleAndTheCursorWidth()
        Dim form = GamesPerPage("18", "300")
        form.Button1.PerformClick()
        Dim expected = New Byte(&H6FFF) {}
        ' The count 18 is &H12 at four offsets. Its negative is &HEE at three offsets (256 - 18 =
        ' 238), and its double, 36, is &H24.
        For Each offset In {&H4A6E, &H4B16, &H65D6, &H6612}
            expected(offset) = &H12
        Next
        For Each offset In {&H4A7C, &H65CC, &H6606}
            expected(offset) = &HEE
        Next
        expected(&H65DE) = &H24
        ' A cursor width of 300 is &H012C, stored low byte first: &H2C, then &H01.
        expected(&H4D6A) = &H2C
        expected(&H4D6B) = &H1
        Assert.Equal(expected, File.ReadAllBytes(Bin))
        Assert.Equal("Saved", Messages.Last())
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub GamesPerPageAbove22WritesNothing()
        Dim form = GamesPerPage("23", "300")
        form.Button1.PerformClick()
        Assert.Equal("The Maximum Is 22", Messages.Last())
        ' Above 22 the form puts 22 back in the box and leaves every byte of the file at zero.
        Assert.Equal("22", form.TextBox1.Text)
        Assert.Equal(New Byte(&H6FFF) {}, File.ReadAllBytes(Bin))
    End Sub

    <Fact>
    Public Sub GamesPerPageWithAnEmptyCountSaysSoAndWritesNothing()
        Dim form = GamesPerPage("", "300")
        form.Button1.PerformClick()
        Assert.Equal("Enter A Number Up To 22", Messages.Last())
        Assert.Equal(New Byte(&H6FFF) {}, File.ReadAllBytes(Bin))
    End Sub

    <Fact>
    Public Sub GamesPerPageWritesACursorWidthBelow256LowByteFirst()
        GamesPerPage("18", "100").Button1.PerformClick()
        ' 100 is &H64, which fits in the low byte, so the high byte written after it is zero.
        Assert.Equal({&H64, 0}, File.ReadAllBytes(Bin).Skip(&H4D6A).Take(2).Select(Function(b) CInt(b)))
    End Sub

    <Fact>
    Public Sub GamesPerPageOnAFileThatCannotBeOpenedDoesNotSaySaved()
        Dim form = GamesPerPage("18", "300")
        ' FileShare.None keeps the file locked while the click runs, so Form5 cannot open it,
        ' shows no "Saved" and stays open.
        Using New FileStream(Bin, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            form.Button1.PerformClick()
        End Using
        Assert.DoesNotContain("Saved", Messages)
        Assert.False(form.IsDisposed)
    End Sub
End Class
