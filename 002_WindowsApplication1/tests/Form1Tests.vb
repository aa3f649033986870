Imports System.IO

''' <summary>Each job of Read File, through Form1 as its Sub Main starts it.</summary>
Public Class Form1Tests
    Inherits ProgramTest

    Private Function Fields() As String()
        ' Reads all five line boxes in one call on the form's thread, in order, so whole arrays
        ' can be compared.
        Return Ui(Function() {Form.TextBoxLine1.Text, Form.TextBoxLine2.Text, Form.TextBoxLine3.Text, Form.TextBoxLine4.Text, Form.TextBoxLine5.Text})
    End Function

    ''' <summary>
    ''' Needs at least five values, in the order colour, x, y, width, height; any beyond five are
    ''' ignored.
    ''' </summary>
    Private Sub Fill(ParamArray values() As String)
        Ui(Sub()
               Form.TextBoxLine1.Text = values(0)
               Form.TextBoxLine2.Text = values(1)
               Form.TextBoxLine3.Text = values(2)
               Form.TextBoxLine4.Text = values(3)
               Form.TextBoxLine5.Text = values(4)
           End Sub)
    End Sub

    <Fact>
    Public Sub StartsWithReloadDisabled()
        Assert.Equal("Read File", Ui(Function() Form.Text))
        Assert.False(Ui(Function() Form.ButtonReload.Enabled))
    End Sub

    <Fact>
    Public Sub OpenReadsTheChosenFile()
        ' Seven lines against five fields, with a CRLF after "1" that counts as one break like the
        ' LF ones.
        Dim file = NewFile("a.txt", "Red" & vbLf & "1" & vbCrLf & "2" & vbLf & "3" & vbLf & "4" & vbLf & "six" & vbLf & "seven")
        Dim types As String = Nothing
        Driver.Click(Form.ButtonOpen, Sub(d)
                                          types = Driver.FileTypes(d)
                                          Driver.Choose(file)(d)
                                      End Sub)
        Assert.Equal("txt files (*.txt)", types)
        Assert.Equal(file, Ui(Function() Form.TextBox1.Text))
        Assert.Equal({"Red", "1", "2", "3", "4"}, Fields())
        ' The five field lines each end in vbCr and the rest, "six" LF "seven", is kept unchanged.
        Assert.Equal("Red" & vbCr & "1" & vbCr & "2" & vbCr & "3" & vbCr & "4" & vbCr & "six" & vbLf & "seven", Ui(Function() Form.RichTextBox1.Text))
    End Sub

    <Fact>
    Public Sub ReloadRereadsTextBox1AndIsEnabledOnlyWithAPath()
        Dim file = NewFile("a.txt", "Red")
        Ui(Sub() Form.TextBox1.Text = file)
        ' Setting the text alone enables Reload with no click, so the form reacts to TextBox1
        ' changing.
        Assert.True(Ui(Function() Form.ButtonReload.Enabled))
        ' Rewritten after the path is set, so the fields can only get "Blue" and "5" by reading
        ' the file again.
        System.IO.File.WriteAllText(file, "Blue" & vbLf & "5")
        Driver.Click(Form.ButtonReload)
        Assert.Equal({"Blue", "5", "", "", ""}, Fields())
        Ui(Sub() Form.TextBox1.Text = "")
        Assert.False(Ui(Function() Form.ButtonReload.Enabled))
    End Sub

    ''' <summary>
    ''' A file missing from an existing folder gives 53, a name of one space gives 5, and a file in
    ''' a missing folder gives 76, each with its own text.
    ''' </summary>
    <Theory>
    <InlineData("missing.txt", "Error # 53" & vbCr & "Cant open a non-existing file, it doesn't exist")>
    <InlineData(" ", "Error # 5" & vbCr & "Dont know what file your talking about")>
    <InlineData("no/such.txt", "Error # 76" & vbCr & "No further information, Sorry :(")>
    Public Sub ReadErrorsShowTheirNumberAndText(name As String, message As String)
        Dim seen As New List(Of String)
        ' The single space is used as it stands, since combining it with Folder would name a file
        ' inside the temp folder instead.
        Ui(Sub() Form.TextBox1.Text = If(name = " ", name, Path.Combine(Folder, name)))
        Driver.Click(Form.ButtonReload, Driver.Note(seen))
        Assert.Equal({"DalbeLor: " & message}, seen)
    End Sub

    <Fact>
    Public Sub SaveWritesTextBox1sFileAndRereadsIt()
        Dim file = NewFile("a.txt", "old text that is longer")
        Ui(Sub()
               Form.TextBox1.Text = file
               ' The editor's lone vbCr is written as is and, on reading back, splits "Green" and
               ' "7" into two fields.
               Form.RichTextBox1.Text = "Green" & vbCr & "7"
           End Sub)
        Driver.Click(Form.ButtonSave)
        Assert.Equal("Green" & vbCr & "7", System.IO.File.ReadAllText(file))
        Assert.Equal({"Green", "7", "", "", ""}, Fields())
        ' A folder that does not exist is named in a message, and the editor keeps its text.
        Dim seen As New List(Of String)
        Ui(Sub()
               Form.TextBox1.Text = Path.Combine(Folder, "no", "such.txt")
               Form.RichTextBox1.Text = "Blue"
           End Sub)
        Driver.Click(Form.ButtonSave, Driver.Note(seen))
        Assert.StartsWith("DalbeLor: Error # 76" & vbCr, Assert.Single(seen))
        ' The failed save leaves the editor's text alone, so no reread followed the error.
        Assert.Equal("Blue", Ui(Function() Form.RichTextBox1.Text))
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheChosenPathWithoutRereading()
        Dim file = Path.Combine(Folder, "as.txt")
        Ui(Sub()
               ' A name never written to: Save As must neither change TextBox1 nor reread, which
               ' the empty first field below confirms.
               Form.TextBox1.Text = "kept.txt"
               Form.RichTextBox1.Text = "Blue"
           End Sub)
        Driver.Click(Form.ButtonSaveAs, Driver.Choose(file))
        Assert.Equal("Blue", System.IO.File.ReadAllText(file))
        Assert.Equal("kept.txt", Ui(Function() Form.TextBox1.Text))
        Assert.Equal("", Ui(Function() Form.TextBoxLine1.Text))
    End Sub

    <Fact>
    Public Sub DrawColoursPlacesAndSizesTheBox()
        Fill("Orange", "30", "40", "50", "60")
        Driver.Click(Form.Button1)
        ' Mono applies a new size to the window a moment later.
        Driver.WaitFor(Of WindowsApplication1.Form1)(Function(f) f.PictureBox1.Bounds = New Rectangle(30, 40, 50, 60))
        ' Bounds (30, 40, 50, 60) is location 30,40 and size 50 by 60; the colour is set by the
        ' same click.
        Assert.Equal(Color.Orange, Ui(Function() Form.PictureBox1.BackColor))
    End Sub

    <Fact>
    Public Sub DrawRulesAndErrors()
        Dim seen As New List(Of String)
        ' A first valid draw sets a known box, so the failing draws after it can be checked
        ' against it.
        Fill("Red", "30", "40", "50", "60")
        Driver.Click(Form.Button1)
        Driver.WaitFor(Of WindowsApplication1.Form1)(Function(f) f.PictureBox1.Bounds = New Rectangle(30, 40, 50, 60))
        ' An unknown colour is named and the rest still drawn; a pair with a number not above
        ' zero stays as it was.
        Fill("Purple", "0", "45", "55", "65")
        ' Purple is unknown and x is 0, so a message names the colour, the location stays 30,40
        ' and size 55,65 still applies.
        Driver.Click(Form.Button1, Driver.Note(seen))
        Driver.WaitFor(Of WindowsApplication1.Form1)(Function(f) f.PictureBox1.Size = New Size(55, 65))
        Assert.Equal(New Point(30, 40), Ui(Function() Form.PictureBox1.Location))
        Assert.Equal(Color.Red, Ui(Function() Form.PictureBox1.BackColor))
        ' A non-number x gives the numbers message while Green is still applied.
        Fill("Green", "x", "45", "55", "65")
        Driver.Click(Form.Button1, Driver.Note(seen))
        Assert.Equal(Color.Green, Ui(Function() Form.PictureBox1.BackColor))
        Assert.Equal({
            "WindowsApplication1: #ERROR# Not a valid color" & vbCr & "Valid colors;" & vbCr & "Red, Greeen, None, Yellow, Blue, Orange" & vbCr,
            "WindowsApplication1: #ERROR# Please give me valid numbers for the position and size" & vbCr}, seen)
    End Sub

    <Fact>
    Public Sub HintShowsBesideTheFieldUnderTheMouse()
        Dim fields = Ui(Function() {Form.TextBoxLine1, Form.TextBoxLine2, Form.TextBoxLine3, Form.TextBoxLine4, Form.TextBoxLine5})
        Dim hints = {"A Color", "The X coords", "The Y coords", "Size X", "Size Y"}
        Dim away = Ui(Function() Form.RichTextBox1.PointToScreen(New Point(20, 20)))
        For i = 0 To 4
            Dim field = fields(i)
            Dim hint = hints(i)
            Ui(Sub() Cursor.Position = field.PointToScreen(New Point(5, 5)))
            ' The mouse sits 5,5 inside the field; WaitFor polls since the hint follows a mouse
            ' event that arrives a moment later.
            Driver.WaitFor(Of WindowsApplication1.Form1)(Function(f) f.LabelHelp.Text = hint)
            ' The hint sits 81 right of and 4 below its field: a field at 100,50 puts it at
            ' 181,54.
            Assert.Equal(field.Location + New Size(81, 4), Ui(Function() Form.LabelHelp.Location))
            Assert.Equal({Color.Red, Color.White}, Ui(Function() {Form.LabelHelp.ForeColor, Form.LabelHelp.BackColor}))
            Ui(Sub() Cursor.Position = away)
            Driver.WaitFor(Of WindowsApplication1.Form1)(Function(f) f.LabelHelp.Text = "")
            ' Leaving the field empties the hint and returns it to one fixed place, not beside the
            ' last field.
            Assert.Equal(New Point(12, 238), Ui(Function() Form.LabelHelp.Location))
        Next
    End Sub
End Class
