Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program as a user does: frmSEInterface.Main, the program's own start, on a thread of
''' its own, from the install folder (the tests' current folder). The tests reach its windows
''' through Application.OpenForms and public Windows Forms members only.
''' </summary>
Public Module Program

    Private MainWindow As Form
    Private StartedAt As Date
    ''' <summary>
    ''' The parameter and output windows once the program has started.
    ''' </summary>
    Public StartParameters As String()
    Public StartOutput As String

    Public Sub Start()
        If MainWindow IsNot Nothing Then Return
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' A fresh install folder: no undo dumps, so StartSE loads fe/cube.fe.
        If IO.Directory.Exists("communication/history") Then IO.Directory.Delete("communication/history", True)
        StartedAt = Now
        Dim uiThread As New Thread(Sub()
                                         Try
                                             frmSEInterface.Main()
                                         Catch ex As Exception
                                             IO.File.WriteAllText("/tmp/uierr.txt", ex.ToString)
                                         End Try
                                     End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        Dim deadline As Date = Now.AddSeconds(60)
        While MainWindow Is Nothing And Now < deadline
            Thread.Sleep(200)
            MainWindow = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "frmSEInterface" AndAlso f.IsHandleCreated)
        End While
        WaitFor(Function() Output().Contains("Enter command:"))
        WaitFor(Function() CType(Find("frmParameters", "plist"), ListBox).Items.Count > 1)
        StartOutput = Output()
        StartParameters = ListItems("frmParameters", "plist")
        ' Closing the main window at the end, as a user does, ends the engine with it.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             MainWindow.BeginInvoke(Sub() MainWindow.Close())
                                                             Thread.Sleep(1000)
                                                         End Sub
    End Sub

    Public Function Run(Of T)(ByVal work As Func(Of T)) As T
        Return CType(MainWindow.Invoke(work), T)
    End Function

    Public Sub Run(ByVal work As Action)
        MainWindow.Invoke(work)
    End Sub

    ''' <summary>
    ''' Starts a click without waiting for it, for clicks that open a dialog.
    ''' </summary>
    Public Sub Post(ByVal work As Action)
        MainWindow.BeginInvoke(work)
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            If Run(condition) Then Return True
            Thread.Sleep(100)
        Loop While Now < deadline
        Return False
    End Function

    Public Function Window(ByVal name As String) As Form
        Return Run(Function() Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Name = name Or f.Text = name))
    End Function

    ''' <summary>
    ''' Whether the window is open and in view.
    ''' </summary>
    Public Function Showing(ByVal name As String) As Boolean
        Dim shown As Form = Window(name)
        Return shown IsNot Nothing AndAlso Run(Function() shown.Visible)
    End Function

    Public Function Find(ByVal windowName As String, ByVal controlName As String) As Control
        Return Run(Function() Window(windowName).Controls.Find(controlName, True).First())
    End Function

    ''' <summary>
    ''' The rows of a window's list box, as text.
    ''' </summary>
    Public Function ListItems(ByVal windowName As String, ByVal listName As String) As String()
        Return Run(Function() CType(Find(windowName, listName), ListBox).Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray())
    End Function

    Public Function Output() As String
        Return Run(Function() Find("frmOutput", "txtOutput").Text)
    End Function

    ''' <summary>
    ''' The session files of this run, oldest first; the last is the running engine's.
    ''' </summary>
    Public Function Sessions() As String()
        ' The files are named by the time the session started; other names (a stand-in started by
        ' hand) are not the program's.
        Dim first As String = StartedAt.ToString("yyyy-MM-dd_HH-mm-ss")
        Return IO.Directory.GetFiles("communication/in").Where(Function(f) IO.Path.GetFileName(f) Like "####-##-##_##-##-##.txt" AndAlso String.CompareOrdinal(IO.Path.GetFileName(f), first) >= 0).OrderBy(Function(f) f).ToArray()
    End Function

    ''' <summary>
    ''' What the running engine has printed so far, read from its out file.
    ''' </summary>
    Public Function EngineOutput() As String
        Using reader As New IO.StreamReader(New IO.FileStream("communication/out/" & IO.Path.GetFileName(Sessions().Last()), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' What the program has sent to the running engine so far.
    ''' </summary>
    Public Function Sent() As String
        Return IO.File.ReadAllText(Sessions().Last())
    End Function

    ''' <summary>
    ''' Waits until the program has sent the lines, in this order, after what it had sent before.
    ''' </summary>
    Public Function Sends(ByVal before As Integer, ParamArray lines() As String) As Boolean
        Return WaitFor(Function()
                           Dim rest As String() = Sent().Substring(before).Split(ChrW(10))
                           Dim at As Integer = 0
                           For Each line As String In lines
                               at = Array.IndexOf(rest, line, at)
                               If at < 0 Then Return False
                           Next
                           Return True
                       End Function, 20)
    End Function

    Public Function OutputLines() As String()
        Return Output().TrimEnd().Split(ChrW(10)).Select(Function(l) l.Trim()).ToArray()
    End Function

    Public Sub ClickButton(ByVal windowName As String, ByVal buttonName As String)
        Dim target As Control = Find(windowName, buttonName)
        Post(Sub() CType(target, Button).PerformClick())
    End Sub

    ''' <summary>
    ''' Raises a protected On... event method of a control, as the mouse or keyboard would.
    ''' </summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        Post(Sub() GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args}))
    End Sub

    Public Sub ClickMenu(ParamArray path() As String)
        Post(Sub()
                 Dim items As Menu.MenuItemCollection = MainWindow.Menu.MenuItems
                 Dim item As MenuItem = Nothing
                 For Each text As String In path
                     item = items.Cast(Of MenuItem).First(Function(m) m.Text.Replace("&", "") = text)
                     items = item.MenuItems
                 Next
                 item.PerformClick()
             End Sub)
    End Sub

    ''' <summary>
    ''' Types a command into the output window's input box and presses Enter.
    ''' </summary>
    Public Sub TypeCommand(ByVal command As String)
        Dim box As Control = Find("frmOutput", "txtUserInput")
        Run(Sub() box.Text = command)
        Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Answers the dialog titled title: its text box gets value (when value is given), then the
    ''' button named pressed is clicked.
    ''' </summary>
    Public Sub Answer(ByVal title As String, ByVal value As String, Optional ByVal pressed As String = "OK")
        Dim dialog As Form = Nothing
        Assert.True(WaitFor(Function()
                                dialog = Window(title)
                                Return dialog IsNot Nothing AndAlso dialog.Visible
                            End Function, 20), "no dialog " & title)
        Run(Sub()
                ' A text box, or the file name box of a file dialog.
                If value IsNot Nothing Then AllControls(dialog).First(Function(c) TypeOf c Is TextBox OrElse (c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = value
                AllControls(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = pressed).PerformClick()
            End Sub)
        ' A dialog closes a moment after its button is pressed; the next one may have its title.
        WaitFor(Function() Not dialog.Visible OrElse Not Application.OpenForms.Cast(Of Form).Contains(dialog), 10)
        ' InputBox waits for its answer in a loop of its own that runs the queued clicks and keys
        ' too: nothing is queued until the program has gone on from the dialog.
        Thread.Sleep(500)
    End Sub

    ''' <summary>
    ''' Presses a button of the message box that is showing; returns its text.
    ''' </summary>
    Public Function Acknowledge(Optional ByVal pressed As String = "OK") As String
        Dim box As Form = Nothing
        Assert.True(WaitFor(Function()
                                box = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                                Return box IsNot Nothing
                            End Function, 20), "no message box")
        Dim text As String = String.Join(" ", box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(box))))
        Run(Sub() AllControls(box).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = pressed).PerformClick())
        WaitFor(Function() Not Application.OpenForms.Cast(Of Form).Contains(box), 10)
        Return text
    End Function

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' File -> Load File with Autoload gen_com*.cmd checked: the surface with the program's
    ''' commands (gen_com*.cmd and SEInitialize's).
    ''' </summary>
    Public Sub LoadWithCommands(ByVal dataFile As String)
        ClickMenu("File", "Autoload gen_com*.cmd")
        ClickMenu("File", "Load File (.fe, .dmp)...")
        Answer("Load Data File", IO.Path.Combine(Environment.CurrentDirectory, dataFile), "Open")
        ClickMenu("File", "Autoload gen_com*.cmd")
        Assert.True(WaitFor(Function() EngineOutput().Contains("Datafile: " & IO.Path.Combine(Environment.CurrentDirectory, dataFile))))
    End Sub

    ''' <summary>
    ''' Waits until the engine has answered everything sent so far: a marker printed last shows up.
    ''' </summary>
    Public Function Settle(Optional ByVal seconds As Integer = 60) As Boolean
        Static count As Integer
        ' A marker can be lost when the output window clears itself as it grows long: then another.
        For attempt As Integer = 1 To 3
            count += 1
            Dim marker As String = (424200 + count).ToString
            TypeCommand("print 424200+" & count)
            If WaitFor(Function() OutputLines().Contains(marker), seconds \ 3) Then Return True
        Next
        Return False
    End Function

End Module
