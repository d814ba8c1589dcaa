Imports System.Convert
Imports System.IO
Imports System.Math
Public Class Form5
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty or non-numeric count writes nothing. Values above 22 are reset to 22 and nothing
        ' is written, so the user has to press Save again.
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox("          Enter A Number Up To 22")
            Exit Sub
        End If
        If TextBox1.Text > 22 Then
            MsgBox("          The Maximum Is 22")
            TextBox1.Text = 22
            Exit Sub
        End If
        If TextBox1.Text <> "0" AndAlso TextBox1.Text <> "00" AndAlso My.Computer.FileSystem.FileExists(Label5.Text) Then
            Try
                If TextBox1.Text.Count = 1 Then
                    TextBox1.Text = "0" & TextBox1.Text
                End If
                ' Pads each hex label to two digits, e.g. "A" becomes "0A", so that Hex_To_Bytes
                ' reads a whole byte.
                For i As Integer = 0 To Label2.Text.Count - 1
                    If Label2.Text.Count < 2 Then
                        Label2.Text = "0" & Label2.Text
                    End If
                Next i
                For i As Integer = 0 To Label3.Text.Count - 1
                    If Label3.Text.Count < 2 Then
                        Label3.Text = "0" & Label3.Text
                    End If
                Next i
                For i As Integer = 0 To Label4.Text.Count - 1
                    If Label4.Text.Count < 2 Then
                        Label4.Text = "0" & Label4.Text
                    End If
                Next i
                Dim File As String 'TARGET
                File = Label5.Text
                Dim StartOffset As Long 'START SAVE LOCATION
                Dim Length As Long 'LENGTH OF THE BYTES
                ' The page count byte goes to four offsets, its negative to three and its double
                ' to one. Each write is a single byte.
                StartOffset = &H4A6E
                Length = 1
                Dim dataArray() As Byte = Hex_To_Bytes(Label2.Text)

                EditFile(File, StartOffset, Length, dataArray)
                EditFile(File, &H4B16, Length, dataArray)
                EditFile(File, &H65D6, Length, dataArray)
                EditFile(File, &H6612, Length, dataArray)
                Dim dataArray2() As Byte = Hex_To_Bytes(Label3.Text)
                EditFile(File, &H4A7C, Length, dataArray2)
                EditFile(File, &H65CC, Length, dataArray2)
                EditFile(File, &H6606, Length, dataArray2)
                Dim dataArray3() As Byte = Hex_To_Bytes(Label4.Text)
                EditFile(File, &H65DE, Length, dataArray3)
                ' Width is padded to three digits, turned into hex, padded to four digits and then
                ' byte-swapped to low byte first. For 404 this gives "194", then "0194", then
                ' "9401", and the bytes 94 01 are written at &H4D6A.
                If TextBox2.Text.Count = 1 Then
                    TextBox2.Text = "00" & TextBox2.Text
                End If
                If TextBox2.Text.Count = 2 Then
                    TextBox2.Text = "0" & TextBox2.Text
                End If
                Label6.Text = Hex(TextBox2.Text)
                Do While Label6.Text.Count < 4
                    Label6.Text = "0" & Label6.Text
                Loop
                Dim HighByte As String = Label6.Text.Substring(0, Label6.Text.Length - 2)
                Label6.Text = Label6.Text.Remove(0, 2) & HighByte
                Dim dataArray4() As Byte = Hex_To_Bytes(Label6.Text)
                EditFile(File, &H4D6A, 2, dataArray4)
                MsgBox("                     Saved")
                Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' The array has one slot more than the number of byte pairs. For "14" it is two bytes, 14 00.
    ''' EditFile cuts it back to Length. A trailing odd character is ignored.
    ''' </summary>
    Private Function Hex_To_Bytes(ByVal strinput As String) As Byte()
        Dim Position As Integer = 0
        Dim S As Integer = 0
        Dim Arr(0 To (strinput.Length / 2)) As Byte
        Do While strinput.Length > Position + 1
            Arr(S) = ToByte(strinput.Substring(Position, 2), 16)
            Position = Position + 2
            S = S + 1
        Loop
        Return Arr
    End Function
    Public Sub EditFile(ByVal FileName As String, ByVal StartOffset As Long, ByVal Length As Long, ByVal Data() As Byte)
        ' Data is trimmed or zero-padded to exactly Length bytes.
        ReDim Preserve Data(0 To Length - 1) 'V, ReDim Preserve-s olyan tömböt hoz létre ami a Data változóban van tárolva, csak az új paraméter szerint
        ' FileMode.Open needs an existing file. Any exception goes on to the caller, which stops
        ' before the Saved message.
        Dim WriteF As New IO.FileStream(FileName, FileMode.Open, FileAccess.Write) 'Megnyitja a kívánt fájlt létrehozva egy FileStreamet
        WriteF.Position = StartOffset 'és írandó offsetünket a megadottra állítja
        WriteF.Write(Data, 0, Data.Length) 'ekkor az FileStreamet arra utasítjuk, hogy írjon a megadott tartományba de megállhat ahol ő akar (kezdőpozíció,maxhoszz) de direkt az egészet írjuk be( az offsetnél kezd, 0-nál végez)
        WriteF.Close() 'mindíg csukjuk be a streameket, az erőforrás gazdálkodás jegyében
    End Sub
    Function IntToString(ByVal value As Integer, ByVal baseChars As Char(), Optional newCode As Boolean = False) As String
        Dim result = String.Empty
        Dim targetBase = baseChars.Length

        Do
            result = baseChars(value Mod targetBase) & result
            ' CInt rounds half to even while Truncate does not. For 7 in base 2, CInt(3.5) gives 4
            ' but Truncate gives 3.
            If newCode Then value = CInt(Math.Truncate(value / targetBase)) Else value = CInt(value / targetBase)
        Loop While value > 0

        Return result
    End Function
    ''' <summary>
    ''' For 20 the labels become "14", "EC" (256 - 20) and "28". Input that is not a number leaves
    ''' the previous values in place.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim result1 As String = Hex(TextBox1.Text)
            Dim result2 As String = Hex(CInt(256 - TextBox1.Text))
            Dim result3 As String = Hex(CInt(TextBox1.Text * 2))
            Label2.Text = result1
            Label3.Text = result2
            Label4.Text = result3
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label5.Text = Form1.SaveFileDialog1.FileName
    End Sub
End Class
