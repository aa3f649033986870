Imports System.IO

''' <summary>Each job of the editor, through Form1 as its Sub Main starts it.</summary>
Public Class Form1Tests
    Inherits ProgramTest

    <Fact>
    Public Sub StartShowsTheDesignerPaths()
        ' Every read goes through Ui because the form's controls belong to the thread Start
        ' launched; before any click these boxes hold the values the designer gives them.
        Assert.Equal("Form1", Ui(Function() Form.Text))
        Assert.Equal("C:\Users\Dalbelor\Desktop\test.txt", Ui(Function() Form.TextBox1.Text))
        Assert.Equal("C:\Users\Dalbelor\Desktop\test.txt", Ui(Function() Form.TextBox6.Text))
        Assert.Equal("C:\Users\Dalbelor\Desktop\test2.txt", Ui(Function() Form.TextBox7.Text))
    End Sub

    <Fact>
    Public Sub OpenReadsTheChosenFile()
        ' The text mixes LF breaks with one CRLF after "two", and the asserts below show both
        ' kinds end a line once, with no empty line left by the CRLF.
        Dim file = NewFile("a.txt", "one" & vbLf & "two" & vbCrLf & "three" & vbLf & "four" & vbLf & "five" & vbLf & "six")
        ' Choose types the path into the open dialog and accepts; Click returns only once the
        ' handler has ended, so the asserts see its finished result.
        Driver.Click(Form.ButtonOpen, Driver.Choose(file))
        Assert.Equal(file, Ui(Function() Form.TextBox1.Text))
        Assert.Equal({"one", "two", "three", "four"}, Ui(Function() {Form.TextBox2.Text, Form.TextBox3.Text, Form.TextBox4.Text, Form.TextBox5.Text}))
        ' The editor gets the four lines read for the fields, each followed by vbCr, then the rest
        ' of the file as it stands, so "five" LF "six" keeps its LF.
        Assert.Equal("one" & vbCr & "two" & vbCr & "three" & vbCr & "four" & vbCr & "five" & vbLf & "six", Ui(Function() Form.RichTextBox1.Text))
    End Sub

    <Fact>
    Public Sub OpenCancelledKeepsTheFields()
        Driver.Click(Form.ButtonOpen, Driver.Cancel)
        Assert.Equal("C:\Users\Dalbelor\Desktop\test.txt", Ui(Function() Form.TextBox1.Text))
        Assert.Equal("", Ui(Function() Form.RichTextBox1.Text))
    End Sub

    <Fact>
    Public Sub QuickOpenReadsTheTypedPathAndLeavesMissingLinesEmpty()
        Dim file = NewFile("short.txt", "one" & vbLf & "two")
        Ui(Sub() Form.TextBox1.Text = file)
        ' No answers are passed, so a dialog from the handler would hold EndInvoke until it
        ' closed; none is expected here.
        Driver.Click(Form.ButtonQuickOpen)
        Assert.Equal({"one", "two", "", ""}, Ui(Function() {Form.TextBox2.Text, Form.TextBox3.Text, Form.TextBox4.Text, Form.TextBox5.Text}))
        ' Each of the four reads still adds its vbCr, empty or not: "one", "two" and two empty
        ' lines give four CR in all.
        Assert.Equal("one" & vbCr & "two" & vbCr & vbCr & vbCr, Ui(Function() Form.RichTextBox1.Text))
    End Sub

    <Fact>
    Public Sub QuickOpenOfAMissingFileShowsItsError()
        Dim seen As New List(Of String)
        Ui(Sub() Form.TextBox1.Text = Path.Combine(Folder, "missing.txt"))
        Driver.Click(Form.ButtonQuickOpen, Driver.Note(seen))
        ' Note records title, colon and text; Assert.Single fails unless exactly one box came up,
        ' and 53 is Visual Basic's file-not-found error number.
        Assert.StartsWith("WindowsApplication1: Error # 53" & vbCr, Assert.Single(seen))
    End Sub

    <Fact>
    Public Sub SaveReplacesTheFileInTextBox1()
        ' The old content is longer than "new", so reading back exactly "new" shows the file is
        ' replaced whole rather than overwritten from its start.
        Dim file = NewFile("a.txt", "old text that is longer")
        Ui(Sub()
               Form.TextBox1.Text = file
               Form.RichTextBox1.Text = "new"
           End Sub)
        Driver.Click(Form.ButtonSave)
        Assert.Equal("new", System.IO.File.ReadAllText(file))
        ' A folder that does not exist is named in a message, and the program goes on.
        Dim seen As New List(Of String)
        Ui(Sub() Form.TextBox1.Text = Path.Combine(Folder, "no", "such.txt"))
        Driver.Click(Form.ButtonSave, Driver.Note(seen))
        ' The folder "no" is never created, giving Visual Basic's path-not-found error 76.
        Assert.StartsWith("WindowsApplication1: Error # 76" & vbCr, Assert.Single(seen))
    End Sub

    <Fact>
    Public Sub SaveAsWritesToTheChosenPath()
        Dim file = Path.Combine(Folder, "as.txt")
        Dim types As String = Nothing
        Ui(Sub() Form.RichTextBox1.Text = "saved as")
        ' Act gives each dialog one answer, so this one lambda both reads the filter and then
        ' chooses the file.
        Driver.Click(Form.ButtonSaveAs, Sub(d)
                                            types = Driver.FileTypes(d)
                                            Driver.Choose(file)(d)
                                        End Sub)
        Assert.Equal("txt files (*.txt)", types)
        Assert.Equal("saved as", System.IO.File.ReadAllText(file))
    End Sub

    ''' <summary>Two files, named in TextBox6 and TextBox7, and "edited" in the editor.</summary>
    Private Function PaneFiles() As String()
        ' Neither file's text matches the editor's "edited", so after a save the panes show which
        ' file it reached.
        Dim files = {NewFile("1.txt", "first"), NewFile("2.txt", "second")}
        Ui(Sub()
               Form.TextBox6.Text = files(0)
               Form.TextBox7.Text = files(1)
               Form.RichTextBox1.Text = "edited"
           End Sub)
        Return files
    End Function

    <Fact>
    Public Sub ReloadFillsBothPanes()
        PaneFiles()
        Driver.Click(Form.Button1)
        Assert.Equal({"first", "second"}, Ui(Function() {Form.RichTextBox2.Text, Form.RichTextBox3.Text}))
    End Sub

    <Fact>
    Public Sub ReloadShowsAMissingFilesErrorAndStillReadsTheOtherPane()
        Dim seen As New List(Of String)
        PaneFiles()
        ' Only the first pane's path is broken, so the second read must not depend on the first
        ' succeeding.
        Ui(Sub() Form.TextBox6.Text = Path.Combine(Folder, "missing.txt"))
        Driver.Click(Form.Button1, Driver.Note(seen))
        Assert.StartsWith("WindowsApplication1: Error # 53" & vbCr, Assert.Single(seen))
        Assert.Equal({"", "second"}, Ui(Function() {Form.RichTextBox2.Text, Form.RichTextBox3.Text}))
    End Sub

    <Fact>
    Public Sub SaveAs1WritesTheFirstPaneFileAndReloads()
        Dim files = PaneFiles()
        ' Button2 writes the editor's text over TextBox6's file, then rereads both panes from
        ' disk.
        Driver.Click(Form.Button2)
        Assert.Equal("edited", System.IO.File.ReadAllText(files(0)))
        Assert.Equal({"edited", "second"}, Ui(Function() {Form.RichTextBox2.Text, Form.RichTextBox3.Text}))
    End Sub

    <Fact>
    Public Sub SaveAs2WritesTheSecondPaneFileAndReloads()
        Dim files = PaneFiles()
        Driver.Click(Form.Button3)
        Assert.Equal("edited", System.IO.File.ReadAllText(files(1)))
        Assert.Equal({"first", "edited"}, Ui(Function() {Form.RichTextBox2.Text, Form.RichTextBox3.Text}))
    End Sub

    <Fact>
    Public Sub BackuppWritesThePathInTextBox1()
        Dim file = Path.Combine(Folder, "backup.txt")
        ' backupp is a method, not a button, so Act runs it on the form's thread and answers its
        ' save dialog.
        Driver.Act(Form, AddressOf Form.backupp, Driver.Choose(file))
        ' The backup holds TextBox1's unchanged designer value followed by Environment.NewLine,
        ' one line in all.
        Assert.Equal("C:\Users\Dalbelor\Desktop\test.txt" & Environment.NewLine, System.IO.File.ReadAllText(file))
    End Sub
End Class
