''' <summary>
''' Lets the user open, edit and save a text file whose first five lines drive a picture box: a
''' colour name, an X and Y position, and a width and height. Read loads the path held in TextBox1,
''' copies each of the first five lines into its own field and puts the whole file into the rich
''' text box. The open, reload and save buttons all lead into Read, and saving writes the rich text
''' box back to disk through SaveFile, which takes its target from the shared FileName field.
''' Button1 then applies the five fields to PictureBox1, while hovering over a field shows a red
''' hint label beside it until the pointer leaves.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Path shared by Read and SaveFile; each caller sets it just before use, from TextBox1 or the
    ''' save dialog.
    ''' </summary>
    Private FileName As String
    Private FileLine As String
    Private MSG As String
    Private PostionX As Integer
    Private Counter As Integer
    Private NewPicture As Integer
    Private Sub ButtonSelectOpen_Click(sender As Object, e As EventArgs) Handles ButtonOpen.Click
        Dim OpenFile As New OpenFileDialog()
        OpenFile.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        OpenFile.RestoreDirectory = True

        If OpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFile.FileName
            Call Read()
        End If
    End Sub
    Private Sub ButtonReload_Click(sender As Object, e As EventArgs) Handles ButtonReload.Click
        ' Rereads the typed path, discarding any unsaved edits in the rich text box.
        Call Read()
    End Sub
    Sub Read()
        FileName = TextBox1.Text
        ' Cleared first so a failed open leaves the editor empty rather than showing the previous
        ' file.
        RichTextBox1.Text = ""

        On Error GoTo errorHandler
        Dim objReader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)

        ' With fewer than five lines ReadLine returns Nothing, which shows as an empty field and
        ' joins as an empty string: a file of Red, 10, 20 leaves fields 4 and 5 blank and gives
        ' editor text Red, 10, 20, each followed by vbCr, then two more vbCr.
        FileLine = objReader.ReadLine()
        TextBoxLine1.Text = FileLine
        ' Each of the first five lines is rejoined with vbCr in place of its original line ending.
        RichTextBox1.Text = RichTextBox1.Text & FileLine & vbCr

        FileLine = objReader.ReadLine()
        TextBoxLine2.Text = FileLine
        RichTextBox1.Text = RichTextBox1.Text & FileLine & vbCr

        FileLine = objReader.ReadLine()
        TextBoxLine3.Text = FileLine
        RichTextBox1.Text = RichTextBox1.Text & FileLine & vbCr

        FileLine = objReader.ReadLine()
        TextBoxLine4.Text = FileLine
        RichTextBox1.Text = RichTextBox1.Text & FileLine & vbCr

        FileLine = objReader.ReadLine()
        TextBoxLine5.Text = FileLine
        RichTextBox1.Text = RichTextBox1.Text & FileLine & vbCr

        ' Everything after line five is appended as-is, keeping its own line endings.
        FileLine = objReader.ReadToEnd
        RichTextBox1.Text = RichTextBox1.Text & FileLine

        objReader.Close()
        Exit Sub
errorHandler:
        MSG = "Error # " & Err().Number & vbCr
        ' 53 is the classic VB code for a missing file; 5 is the code for an invalid argument,
        ' such as an empty path.
        If Err().Number = 53 Then
            MSG = MSG & "Cant open a non-existing file, it doesn't exist"
        ElseIf Err().Number = 5 Then
            MSG = MSG & "Dont know what file your talking about"
        Else
            MSG = MSG & "No further information, Sorry :("
        End If
        MsgBox(MSG, , "DalbeLor")
    End Sub
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        FileName = TextBox1.Text
        ' A failed save skips the reread, so the editor keeps its text.
        On Error GoTo errorHandler
        Call SaveFile()
        ' Rereading refreshes the five fields from the text just written, so edits made in the
        ' editor reach Button1_Click.
        Call Read()
        Exit Sub
errorHandler:
        MsgBox("Error # " & Err().Number & vbCr & Err().Description, , "DalbeLor")
    End Sub
    Private Sub ButtonSaveAs_Click(sender As Object, e As EventArgs) Handles ButtonSaveAs.Click
        Dim SaveAs = New SaveFileDialog()

        SaveAs.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        SaveAs.FilterIndex = 1
        SaveAs.RestoreDirectory = True

        On Error GoTo errorHandler
        If SaveAs.ShowDialog() = Windows.Forms.DialogResult.OK Then

            FileName = SaveAs.FileName
            ' No reread follows here, and TextBox1 keeps its old path, so Reload still targets the
            ' previous file.
            Call SaveFile()
        End If
        Exit Sub
errorHandler:
        MsgBox("Error # " & Err().Number & vbCr & Err().Description, , "DalbeLor")
    End Sub
    Sub SaveFile()
        ' False overwrites any existing file; a failure reaches the caller's error handler.
        Dim objWriter As New System.IO.StreamWriter(FileName, False)
        objWriter.Write(RichTextBox1.Text)
        objWriter.Close()
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Reload is offered only while there is a path to read.
        If TextBox1.Text = "" Then
            ButtonReload.Enabled = False
        Else
            ButtonReload.Enabled = True
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MSG = ""
        If TextBoxLine1.Text = "Red" Then
            PictureBox1.BackColor = Color.Red
        ElseIf TextBoxLine1.Text = "Green" Then
            PictureBox1.BackColor = Color.Green
        ElseIf TextBoxLine1.Text = "None" Then
            ' None takes TextBox1's background colour instead of a fixed colour.
            PictureBox1.BackColor = TextBox1.BackColor
        ElseIf TextBoxLine1.Text = "Yellow" Then
            PictureBox1.BackColor = Color.Yellow
        ElseIf TextBoxLine1.Text = "Blue" Then
            PictureBox1.BackColor = Color.Blue
        ElseIf TextBoxLine1.Text = "Orange" Then
            PictureBox1.BackColor = Color.Orange
        Else
            MSG = "#ERROR# Not a valid color" & vbCr & "Valid colors;" & vbCr & "Red, Greeen, None, Yellow, Blue, Orange" & vbCr
            MsgBox(MSG)
        End If
        On Error GoTo errorHandler
        ' And evaluates both sides, so non-numeric text in either box jumps to the handler; zero
        ' or negative values skip the move, e.g. X=0, Y=50 leaves the location unchanged.
        If CDbl(TextBoxLine2.Text) > 0 And CDbl(TextBoxLine3.Text) > 0 Then
            ' The strings convert to Integer implicitly, so a fractional value such as 10.6 is
            ' rounded to 11.
            PictureBox1.Location = New Point(TextBoxLine2.Text, TextBoxLine3.Text)
        End If
        ' Reached only after the position was applied, so a bad size leaves the new position in
        ' place.
        If CDbl(TextBoxLine4.Text) > 0 And CDbl(TextBoxLine5.Text) > 0 Then
            PictureBox1.Size = New Size(TextBoxLine4.Text, TextBoxLine5.Text)
        End If
        Exit Sub
errorHandler:
        ' MSG still holds any colour error from above, so this box repeats it ahead of the number
        ' error.
        MSG = MSG & "#ERROR# Please give me valid numbers for the position and size" & vbCr
        MsgBox(MSG)
    End Sub
    Sub StopHelp()
        LabelHelp.Text = ""
        ' Copying the Open button's colours makes the empty label look like that button while no
        ' hint is shown.
        LabelHelp.ForeColor = ButtonOpen.ForeColor
        LabelHelp.BackColor = ButtonOpen.BackColor
        ' Resting position the label returns to between hints.
        LabelHelp.Location = New Point(12, 238)
    End Sub
    Sub StartHelp()
        LabelHelp.ForeColor = Color.Red
        LabelHelp.BackColor = Color.White
    End Sub
    Private Sub TextBoxLine1_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxLine1.MouseEnter
        ' The hint sits 81 pixels right of and 4 below the hovered box; each field's MouseEnter
        ' uses this offset, then StartHelp for the colours.
        LabelHelp.Location = New Point(TextBoxLine1.Location.X + 81, TextBoxLine1.Location.Y + 4)
        LabelHelp.Text = "A Color"
        StartHelp()
    End Sub
    Private Sub TextBoxLine1_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxLine1.MouseLeave
        StopHelp()
    End Sub
    Private Sub TextBoxLine2_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxLine2.MouseEnter
        LabelHelp.Location = New Point(TextBoxLine2.Location.X + 81, TextBoxLine2.Location.Y + 4)
        LabelHelp.Text = "The X coords"
        StartHelp()
    End Sub
    Private Sub TextBoxLine2_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxLine2.MouseLeave
        StopHelp()
    End Sub
    Private Sub TextBoxLine3_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxLine3.MouseEnter
        LabelHelp.Location = New Point(TextBoxLine3.Location.X + 81, TextBoxLine3.Location.Y + 4)
        LabelHelp.Text = "The Y coords"
        StartHelp()
    End Sub
    Private Sub TextBoxLine3_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxLine3.MouseLeave
        StopHelp()
    End Sub
    Private Sub TextBoxLine4_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxLine4.MouseEnter
        LabelHelp.Location = New Point(TextBoxLine4.Location.X + 81, TextBoxLine4.Location.Y + 4)
        LabelHelp.Text = "Size X"
        StartHelp()
    End Sub
    Private Sub TextBoxLine4_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxLine4.MouseLeave
        StopHelp()
    End Sub
    Private Sub TextBoxLine5_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxLine5.MouseEnter
        LabelHelp.Location = New Point(TextBoxLine5.Location.X + 81, TextBoxLine5.Location.Y + 4)
        LabelHelp.Text = "Size Y"
        StartHelp()
    End Sub
    Private Sub TextBoxLine5_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxLine5.MouseLeave
        ' Each MouseLeave calls StopHelp, so the label is cleared whichever field the pointer
        ' leaves.
        StopHelp()
    End Sub
End Class
