' A small text editor form that loads a file into the main rich text box and copies that file's
' first four lines into four separate text boxes. It saves the main box back to disk and shows two
' other files in side panes. Every read and save goes through the shared FileName field, so each
' caller assigns it before reading or calling SaveFile. Each routine has its own On Error handler,
' which shows failures in a message box instead of letting them propagate.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Holds the path most recently chosen by any routine, and SaveFile writes wherever it points,
    ''' so its value depends on call order.
    ''' </summary>
    Dim FileName As String
    Dim FileLine As String
    Private Sub ButtonSelectOpen_Click(sender As Object, e As EventArgs) Handles ButtonOpen.Click
        Dim ofd As New OpenFileDialog
        ofd.RestoreDirectory = True
        If (ofd.ShowDialog() = DialogResult.OK) Then
            TextBox1.Text = ofd.FileName
            Read()
        End If
    End Sub
    Private Sub ButtonRead_Click(sender As Object, e As EventArgs) Handles ButtonQuickOpen.Click
        Read()
    End Sub
    Sub Read()

        FileName = TextBox1.Text
        RichTextBox1.Text = ""
        ' A failure such as a missing file jumps to the handler and leaves the boxes with whatever
        ' was set before it.
        On Error GoTo errorHandler
        Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
        ' ReadLine returns Nothing past the end, so a two-line file leaves TextBox4 and TextBox5
        ' empty and appends only bare vbCr separators for them.
        FileLine = reader.ReadLine()
        TextBox2.Text = FileLine
        RichTextBox1.Text &= FileLine & vbCr
        FileLine = reader.ReadLine()
        TextBox3.Text = FileLine
        RichTextBox1.Text &= FileLine & vbCr
        FileLine = reader.ReadLine()
        TextBox4.Text = FileLine
        RichTextBox1.Text &= FileLine & vbCr
        FileLine = reader.ReadLine()
        TextBox5.Text = FileLine


        RichTextBox1.Text &= FileLine & vbCr
        ' The rest of the file after the fourth line is appended unchanged, so the line breaks
        ' after the first four lines become vbCr.
        FileLine = reader.ReadToEnd()
        RichTextBox1.Text &= FileLine
        reader.Close()
        Exit Sub
errorHandler:
        MsgBox("Error # " & Err().Number & vbCr & Err().Description)
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        FileName = TextBox1.Text

        SaveFile()
    End Sub
    Sub SaveFile()
        On Error GoTo errorHandler
        ' False overwrites the file with the rich box text instead of appending to it.
        Dim writer As New StreamWriter(FileName, False)
        writer.Write(RichTextBox1.Text)
        writer.Close()
        Exit Sub
errorHandler:
        MsgBox("Error # " & Err().Number & vbCr & Err().Description)
    End Sub

    Private Sub ButtonSaveAs_Click(sender As Object, e As EventArgs) Handles ButtonSaveAs.Click
        Dim sfd As New SaveFileDialog

        sfd.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        sfd.FilterIndex = 1
        sfd.RestoreDirectory = True
        If (sfd.ShowDialog() = DialogResult.OK) Then
            ' TextBox1 is not updated, so a later Save click writes to the path in TextBox1, not
            ' this one.
            FileName = sfd.FileName
            SaveFile()
        End If
    End Sub

    Public Sub backupp()
        Dim sfd As New SaveFileDialog
        sfd.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        sfd.FilterIndex = 1
        sfd.RestoreDirectory = True
        On Error GoTo errorHandler
        If (sfd.ShowDialog() = DialogResult.OK) Then
            Dim writer As New StreamWriter(sfd.FileName, False)
            ' This writes the path box's text and a line break, not the editor contents.
            writer.WriteLine(TextBox1.Text)
            writer.Close()
        End If
        Exit Sub
errorHandler:
        MsgBox("Error # " & Err().Number & vbCr & Err().Description)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        reload()
    End Sub

    ''' <summary>
    ''' Reloads both side panes. A path that fails to open shows its error and leaves its pane empty.
    ''' </summary>
    Sub reload()
        On Error GoTo errorHandler
        FileName = TextBox6.Text
        RichTextBox2.Text = ""
        Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
        FileLine = reader.ReadToEnd()
        RichTextBox2.Text = FileLine
        reader.Close()
secondPane:
        FileName = TextBox7.Text
        RichTextBox3.Text = ""
        reader = My.Computer.FileSystem.OpenTextFileReader(FileName)
        FileLine = reader.ReadToEnd()
        RichTextBox3.Text = FileLine
        reader.Close()
        Exit Sub
errorHandler:
        ' After the first pane fails, FileName still holds TextBox6's path, so the Resume runs and
        ' re-arms the handler. When the second pane fails, or both boxes hold the same path, the
        ' routine ends here.
        MsgBox("Error # " & Err().Number & vbCr & Err().Description)
        ' The second pane is still read when the first path fails.
        If FileName <> TextBox7.Text Then Resume secondPane
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' This saves the main rich box's text into the left pane's file, and reload then shows the
        ' result.
        FileName = TextBox6.Text
        SaveFile()
        reload()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Same as Button2, but this writes the main text into the right pane's file.
        FileName = TextBox7.Text
        SaveFile()
        reload()
    End Sub
End Class
