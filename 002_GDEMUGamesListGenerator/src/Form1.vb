' Builds a text list of game titles from a GDEMU SD card, where each numbered folder holds a
' name.txt whose first line is the title. Button1 fills ListBox1 from the card, Button3 refills it
' from a saved GamesList-Discs.txt in the program folder, and Button4 strips duplicate titles.
' Timer1 keeps rewriting Label2 and Button2 from the list count and the pressed flag. Button2 then
' writes Label2's text, a blank line and the titles to a file the user picks, choosing the file
' name from whether Label2 reads Disc or Game.
Imports System.Text
Imports System.IO

Public Class Form1
    Private ReadOnly Version As String = "1.3"
    ''' <summary>
    ''' Chooses the timer's wording: 0 shows the list as discs and any other value as games.
    ''' </summary>
    Private pressed As Integer = 0
    ''' <summary>
    ''' Program folder with a trailing backslash; Button2 opens the save dialog here and Button3
    ''' looks for GamesList-Discs.txt here.
    ''' </summary>
    Private ReadOnly strPath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\"
    Private ReadOnly strPath2 As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\IMAGE\"

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A new card scan is worded as discs until Button4 is pressed.
        pressed = 0
        If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim SdPath As String = FolderBrowserDialog1.SelectedPath & "\"

            Label1.Text = SdPath
            ListBox1.Items.Clear()

            'File - FolderCount
            Dim FolderCount As Integer = My.Computer.FileSystem.GetDirectories(SdPath).Count

            'File - GDEMU.ini
            If Not File.Exists(Label1.Text & "GDEMU.ini") Then
                MsgBox("Cannot Detect GDEMU SD Card!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The first missing folder ends the scan silently. A folder whose name.txt is missing,
            ' empty or unreadable is named in a message and skipped, and the scan goes on.
            Try
                'Games
                Dim FolderNumber As Integer = 2
                ' Folder numbers run from 02 up to the number of subfolders on the card, so folder
                ' 01 is never read; with five subfolders the loop reads 02 to 05.
                Do
                    ' The 0# format pads to two digits: 2 becomes 02, while 12 stays 12.
                    Dim Folder As String = String.Format("{0:0#}", FolderNumber)
                    Dim path As String = SdPath & Folder & "\name.txt"
                    Try
                        ' Only the first line of name.txt becomes the title.
                        Dim Title As String = File.ReadAllLines(path)(0)

                        ListBox1.Items.Add(Title)
                    Catch ex As Exception When Directory.Exists(SdPath & Folder)
                        MsgBox("Cannot Read name.txt In Folder " & Folder & "!", MsgBoxStyle.Exclamation)
                    End Try

                    FolderNumber = FolderNumber + 1
                Loop While (FolderNumber <= FolderCount)
                FolderNumber = 2

            Catch ex As Exception

            End Try

            ' Saving, loading and de-duplication are enabled even when the scan stopped early or
            ' found nothing.
            Label2.Visible = True
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = ""
        ' Keeps titles in folder order rather than alphabetical order.
        ListBox1.Sorted = False
        Text = Text & " v" & Version
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SaveFileDialog1.Title = "Save your GDEMU games list to file"
        SaveFileDialog1.InitialDirectory = strPath
        SaveFileDialog1.Filter = "TXT Files|*.txt"
        SaveFileDialog1.FilterIndex = 2

        'Save Discs
        If Label2.Text.Contains("Disc") Or Label2.Text.Contains("Discs") Then
            ' Label2 holds the timer's last wording, so its Disc or Game word picks this branch
            ' and the default file name.
            SaveFileDialog1.FileName = "GamesList-Discs.txt"
            SaveFileDialog1.RestoreDirectory = True

            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Prepare content for new file.
                Dim sb As StringBuilder = New StringBuilder()
                ' The first line is the count sentence and the second is blank; Button3 drops
                ' exactly these two lines when it reloads.
                sb.AppendLine(Label2.Text)
                sb.AppendLine()

                For Each element In ListBox1.Items
                    sb.AppendLine(element)
                Next

                ' Write file.
                File.WriteAllText(SaveFileDialog1.FileName, sb.ToString())
                ' The message appears before the trailing newline is trimmed, so the file changes
                ' again after Saved is shown.
                MsgBox("                         Saved", MsgBoxStyle.OkOnly)
                'Remove Last Line
                Dim NewFile As New FileStream(SaveFileDialog1.FileName, FileMode.Open, FileAccess.ReadWrite)
                ' Removes bytes until the file ends in a newline, then drops that newline. Since
                ' AppendLine always ends with Environment.NewLine, "Title" & NewLine becomes "Title".
                Dim Bytes(1) As Byte
                Do
                    NewFile.Seek(NewFile.Length - 2, SeekOrigin.Begin)
                    NewFile.Read(Bytes, 0, 2)
                    ' Checking only the last two bytes works because on Windows NewLine is CR LF,
                    ' two bytes long in Encoding.Default.
                    If Encoding.Default.GetString(Bytes, 0, 2).EndsWith(Environment.NewLine) Then Exit Do
                    NewFile.SetLength(NewFile.Length - 1)
                Loop
                NewFile.SetLength(NewFile.Length - Environment.NewLine.Length)
                NewFile.Close()
            End If
        End If

        'Save Games
        If Label2.Text.Contains("Game") Or Label2.Text.Contains("Games") Then
            ' Same layout and trimming as the disc branch, under the games file name.
            SaveFileDialog1.FileName = "GamesList-Games.txt"
            SaveFileDialog1.RestoreDirectory = True

            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Prepare content for new file.
                Dim sb As StringBuilder = New StringBuilder()
                sb.AppendLine(Label2.Text)
                sb.AppendLine()

                For Each element In ListBox1.Items
                    sb.AppendLine(element)
                Next

                ' Write file.
                File.WriteAllText(SaveFileDialog1.FileName, sb.ToString())
                MsgBox("                         Saved", MsgBoxStyle.OkOnly)

                'Remove Last Line
                Dim NewFile As New FileStream(SaveFileDialog1.FileName, FileMode.Open, FileAccess.ReadWrite)
                Dim Bytes(1) As Byte
                Do
                    NewFile.Seek(NewFile.Length - 2, SeekOrigin.Begin)
                    NewFile.Read(Bytes, 0, 2)
                    If Encoding.Default.GetString(Bytes, 0, 2).EndsWith(Environment.NewLine) Then Exit Do
                    NewFile.SetLength(NewFile.Length - 1)
                Loop
                NewFile.SetLength(NewFile.Length - Environment.NewLine.Length)
                NewFile.Close()
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' With an empty list, the label and button keep their previous text.
            If Not ListBox1.Items.Count = 0 Then
                ' Singular wording is used only for a count of exactly one; three items give "You
                ' Currently Have 3 Discs".
                If pressed = 0 Then
                    If ListBox1.Items.Count = 1 Then
                        Label2.Text = "You Currently Have " & ListBox1.Items.Count.ToString & " Disc"
                        Button2.Text = "Save Disc List"
                    Else
                        Label2.Text = "You Currently Have " & ListBox1.Items.Count.ToString & " Discs"
                        Button2.Text = "Save Discs List"
                    End If

                Else
                    If ListBox1.Items.Count = 1 Then
                        Label2.Text = "You Currently Have " & ListBox1.Items.Count.ToString & " Game"
                        Button2.Text = "Save Game List"
                    Else
                        Label2.Text = "You Currently Have " & ListBox1.Items.Count.ToString & " Games"
                        Button2.Text = "Save Games List"
                    End If

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' A reloaded list is worded as discs, matching the file it comes from.
        pressed = 0
        Dim CounterInc As String = "000"
        ' Uses the fixed name in the program folder, not the path last chosen in Button2's dialog.
        If File.Exists(strPath & "GamesList-Discs.txt") Then
            Try
                ' Load the File line by line.
                Dim sr As StreamReader = File.OpenText(strPath & "GamesList-Discs.txt")
                ListBox1.Items.Clear()
                Do While sr.Peek() <> -1
                    CounterInc = CounterInc + 1
                    ListBox1.Items.Add(sr.ReadLine())
                Loop
                sr.Close()

                'Remove Count and Empty Line
                ListBox1.Items.RemoveAt(0)
                ListBox1.Items.RemoveAt(0)
                CounterInc = CounterInc - 2

                Label2.Visible = True
            Catch ex As Exception

            End Try
            CounterInc = "000"

            ' Saving is turned off after a load, so a reloaded list must go through Button4 before
            ' it can be saved.
            Button2.Enabled = False
            Button4.Enabled = True
        Else
            MsgBox("Cannot Find GamesList-Discs.txt!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Switches the timer's wording to games.
        pressed = -1
        ' The upper bound is fixed when the loop starts, but once i passes the shrunk list the
        ' inner loop runs zero times, so Items(i) is never read out of range.
        For i As Long = 0 To ListBox1.Items.Count - 1
            ' Walking backwards means removing index j never shifts an index still to be visited.
            For j As Long = ListBox1.Items.Count - 1 To i + 1 Step -1
                ' Example: A, B, A, C, B becomes A, B, C, B at i = 0 and A, B, C at i = 1, so the
                ' first copy of each title is kept.
                If (ListBox1.Items(i) = ListBox1.Items(j)) Then ListBox1.Items.RemoveAt(j)
            Next
        Next
        Button2.Enabled = True
    End Sub
End Class
