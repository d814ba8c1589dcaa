Imports GDEMU_Games_List_Generator

Public Class Form1Tests
    ''' <summary>
    ''' Each test gets its own new, empty folder under temp, which serves as the SD card.
    ''' </summary>
    Private ReadOnly Card As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' The program writes and reads its saved lists in the folder of its own assembly, so the tests
    ''' look for them there.
    ''' </summary>
    Private ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)

    ''' <summary>Opens the window and picks the card, with one numbered folder for each title; Nothing leaves the folder without name.txt.</summary>
    Private Function SelectCard(withIni As Boolean, ParamArray titles As String()) As Form1
        ' Without GDEMU.ini the program refuses the card, as SelectSdWithoutGdemuIniListsNothing
        ' checks.
        If withIni Then File.WriteAllText(Path.Combine(Card, "GDEMU.ini"), "")
        For i = 0 To titles.Length - 1
            ' Folders are numbered from 01 with two digits, so the first title, "GDMENU" in every
            ' caller, lands in folder 01, which the listing leaves out.
            Dim folder = Directory.CreateDirectory(Path.Combine(Card, (i + 1).ToString("00"))).FullName
            ' Only the first line of name.txt becomes the title; the "second line" checks that the
            ' rest of the file is dropped.
            If titles(i) IsNot Nothing Then File.WriteAllText(Path.Combine(folder, "name.txt"), titles(i) & vbLf & "second line")
        Next
        Dim form As New Form1
        form.Show()
        ' The answer sets SelectedPath on the program's own FolderBrowserDialog1, and Dialogs then
        ' presses the accept button.
        AnswerWith(Sub(dialog) form.FolderBrowserDialog1.SelectedPath = Card)
        form.Button1.PerformClick()
        Return form
    End Function

    ''' <summary>Clicks Save List and saves under the name and in the folder that the program offers.</summary>
    Private Function SaveList(form As Form1, name As String) As String
        Dim saved = Path.Combine(ProgramFolder, name)
        ' Deleting any earlier list first means the read below only succeeds on a file written by
        ' this click.
        File.Delete(saved)
        ' With no answer, the save dialog is accepted as offered, so the list goes under the
        ' program's own name and folder.
        AnswerWith(Nothing)
        form.Button2.PerformClick()
        Return File.ReadAllText(saved)
    End Function

    <Fact>
    Public Sub StartOpensTheMainWindow()
        Dim title As String = Nothing
        Dim watcher As New Timer With {.Interval = 200}
        AddHandler watcher.Tick, Sub()
                                     Dim shown = Application.OpenForms.OfType(Of Form1).FirstOrDefault()
                                     If shown Is Nothing Then Return
                                     title = shown.Text
                                     shown.Close()
                                 End Sub
        watcher.Start()
        ' Main runs the program's message loop until the timer closes the window, so title is set
        ' by the time it returns.
        GDEMU_Games_List_Generator.My.MyApplication.Main({})
        Assert.Equal("GDEMU Games List Generator v1.3", title)
    End Sub

    <Fact>
    Public Sub SelectSdListsTheTitlesFromFolder02On()
        Dim form = SelectCard(True, "GDMENU", "Game A", "Game B", "Game A")
        ' The count can change after the click returns, so events run until it reads 3: folders 02
        ' to 04, with the repeated "Game A" still counted as a disc.
        WaitFor(Function() form.Label2.Text = "You Currently Have 3 Discs")
        Assert.Equal({"Game A", "Game B", "Game A"}, form.ListBox1.Items.Cast(Of String))
        Assert.Equal("You Currently Have 3 Discs", form.Label2.Text)
        Assert.True(form.Button2.Enabled AndAlso form.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub SelectSdNamesAFolderWithoutATitleAndListsTheRest()
        Dim form = SelectCard(True, "GDMENU", "Game A", Nothing, "Game B")
        ' Folder 03 has no name.txt. The message names the folder by its two-digit number, and
        ' listing goes on with folder 04.
        Assert.Equal({"Cannot Read name.txt In Folder 03!"}, Messages)
        Assert.Equal({"Game A", "Game B"}, form.ListBox1.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SelectSdWithoutGdemuIniListsNothing()
        Dim form = SelectCard(False, "GDMENU", "Game A")
        Assert.Equal({"Cannot Detect GDEMU SD Card!"}, Messages)
        Assert.Empty(form.ListBox1.Items)
        Assert.False(form.Button2.Enabled)
    End Sub

    <Fact>
    Public Sub SaveListWritesTheCountAnEmptyLineAndTheTitles()
        Dim form = SelectCard(True, "GDMENU", "Game A", "Game B")
        WaitFor(Function() form.Label2.Text = "You Currently Have 2 Discs")
        ' The saved text is the count line, an empty line and then the titles, joined by
        ' Environment.NewLine with no newline after the last title.
        Assert.Equal("You Currently Have 2 Discs" & Environment.NewLine & Environment.NewLine & "Game A" & Environment.NewLine & "Game B", SaveList(form, "GamesList-Discs.txt"))
        Assert.Equal({"Saved"}, Messages)
    End Sub

    <Fact>
    Public Sub LoadListShowsTheTitlesOfTheSavedList()
        ' A list is written here directly with CRLF line ends. Loading it skips the count line and
        ' the empty line and lists only the titles.
        File.WriteAllText(Path.Combine(ProgramFolder, "GamesList-Discs.txt"), "You Currently Have 2 Discs" & vbCrLf & vbCrLf & "Game A" & vbCrLf & "Game B")
        Dim form As New Form1
        form.Show()
        form.Button3.PerformClick()
        Assert.Equal({"Game A", "Game B"}, form.ListBox1.Items.Cast(Of String))
        ' After a list is loaded, Save List stays off but Show Games is available.
        Assert.False(form.Button2.Enabled)
        Assert.True(form.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub LoadListWithoutTheSavedListSaysSo()
        File.Delete(Path.Combine(ProgramFolder, "GamesList-Discs.txt"))
        Dim form As New Form1
        form.Show()
        AnswerWith(Nothing)
        form.Button3.PerformClick()
        Assert.Equal({"Cannot Find GamesList-Discs.txt!"}, Messages)
        Assert.Empty(form.ListBox1.Items)
    End Sub

    <Fact>
    Public Sub ShowGamesKeepsTheFirstOfEachTitleAndSavesTheGamesList()
        ' Five discs sit in folders 02 to 06. Keeping the first of each title drops the later
        ' "Game A" and "Game B", leaving 3 games, and "Game B disc 2" counts as a title of its
        ' own.
        Dim form = SelectCard(True, "GDMENU", "Game A", "Game B", "Game A", "Game B disc 2", "Game B")
        WaitFor(Function() form.Label2.Text = "You Currently Have 5 Discs")
        form.Button4.PerformClick()
        WaitFor(Function() form.Label2.Text = "You Currently Have 3 Games")
        Assert.Equal({"Game A", "Game B", "Game B disc 2"}, form.ListBox1.Items.Cast(Of String))
        ' After Show Games, the save button is renamed and saves to GamesList-Games.txt instead of
        ' the discs list.
        Assert.Equal("Save Games List", form.Button2.Text)
        Assert.Equal("You Currently Have 3 Games" & Environment.NewLine & Environment.NewLine & "Game A" & Environment.NewLine & "Game B" & Environment.NewLine & "Game B disc 2", SaveList(form, "GamesList-Games.txt"))
    End Sub
End Class
