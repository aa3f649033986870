Imports System.IO
Imports System.Threading

''' <summary>
''' Starts the program under test as its Sub Main does, on a thread of its own, with a temp folder
''' for its files, and closes both after each test. Compiled into the tests of each part, so Form1
''' is that part's own.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Protected ReadOnly Form As WindowsApplication1.Form1 = Start()

    Private Shared Function Start() As WindowsApplication1.Form1
        Dim ui As New Thread(Sub() WindowsApplication1.My.MyApplication.Main(New String() {}))
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Return Driver.WaitFor(Of WindowsApplication1.Form1)(Function(f) f.Visible)
    End Function

    Protected Function NewFile(name As String, text As String) As String
        Dim file = Path.Combine(Folder, name)
        System.IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>Runs work on the form's own thread and returns its result.</summary>
    Protected Function Ui(Of R)(work As Func(Of R)) As R
        Return CType(Form.Invoke(work), R)
    End Function

    Protected Sub Ui(work As Action)
        Form.Invoke(work)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(AddressOf Form.Close)
        Directory.Delete(Folder, True)
    End Sub
End Class

''' <summary>Works a window and answers its dialogs from the test's thread, as a user would.</summary>
Public Module Driver
    Private ReadOnly Limit As TimeSpan = TimeSpan.FromSeconds(60)

    ''' <summary>Waits until an open form of type T meets the condition, and returns it.</summary>
    Public Function WaitFor(Of T As Form)(condition As Func(Of T, Boolean)) As T
        Dim until = DateTime.Now + Limit
        Do
            For Each found In Application.OpenForms.OfType(Of T)().ToArray()
                If found.IsHandleCreated AndAlso CBool(found.Invoke(Function() condition(found))) Then Return found
            Next
            If DateTime.Now > until Then Throw New TimeoutException("No " & GetType(T).Name & " came up")
            Thread.Sleep(50)
        Loop
    End Function

    ''' <summary>Runs work on the control's thread and, while it runs, answers each modal dialog it
    ''' brings up, in turn, with the next of dialogs; returns once work has ended.</summary>
    Public Sub Act(ui As Control, work As Action, ParamArray dialogs() As Action(Of Form))
        Dim running = ui.BeginInvoke(work)
        Dim answered As New List(Of Form)
        For Each answer In dialogs
            Dim d = WaitFor(Of Form)(Function(x) x.Modal AndAlso x.Visible AndAlso Not answered.Contains(x))
            answered.Add(d)
            d.Invoke(Sub() answer(d))
        Next
        ui.EndInvoke(running)
    End Sub

    ''' <summary>Clicks the button as a user would; see Act.</summary>
    Public Sub Click(b As Button, ParamArray dialogs() As Action(Of Form))
        Act(b, AddressOf b.PerformClick, dialogs)
    End Sub

    ''' <summary>An answer to a file dialog: types path into its File name box and accepts.</summary>
    Public Function Choose(path As String) As Action(Of Form)
        Return Sub(d)
                   d.Controls.OfType(Of ComboBox)()(1).Text = path
                   d.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>The filter shown in a file dialog's Files of type box.</summary>
    Public Function FileTypes(d As Form) As String
        Return d.Controls.OfType(Of ComboBox)()(0).Text
    End Function

    ''' <summary>An answer to a message box: adds its title and text to seen, then presses OK. The
    ''' text is read from the private field in which Mono's message box keeps it.</summary>
    Public Function Note(seen As List(Of String)) As Action(Of Form)
        Return Sub(d)
                   seen.Add(d.Text & ": " & CStr(d.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(d)))
                   d.AcceptButton.PerformClick()
               End Sub
    End Function

    ''' <summary>An answer to any dialog: cancels it.</summary>
    Public ReadOnly Cancel As Action(Of Form) = Sub(d) d.CancelButton.PerformClick()
End Module
