Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program once, on its own thread, through its entry point, and drives its windows
''' as a user would: menu items, dialogs and buttons are found by their text and clicked.
''' </summary>
Module Gui
    Public Main As Form
    Public AppThread As Thread
    Private ReadOnly Clicks As New List(Of IAsyncResult)

    Public Sub Start()
        If Main IsNot Nothing Then Return
        AppThread = New Thread(Sub() GetType(gettextedtr.localization).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        AppThread.IsBackground = True
        AppThread.SetApartmentState(ApartmentState.STA)
        AppThread.Start()
        Main = WaitFor(Function() Application.OpenForms.OfType(Of gettextedtr.localization)().FirstOrDefault(Function(f) f.IsHandleCreated))
    End Sub

    Public Function WaitFor(Of T As Class)(find As Func(Of T)) As T
        For i = 1 To 300
            Dim found As T = If(Main Is Nothing, find(), DirectCast(Main.Invoke(find), T))
            If found IsNot Nothing Then Return found
            Thread.Sleep(100)
        Next
        Throw New TimeoutException()
    End Function

    Public Sub Run(action As Action)
        Main.Invoke(action)
    End Sub

    Public Function Ask(Of T)(read As Func(Of T)) As T
        Return DirectCast(Main.Invoke(read), T)
    End Function

    ''' <summary>Clicks without waiting, since the click may show a modal dialog.</summary>
    Public Sub Later(action As Action)
        Clicks.Add(Main.BeginInvoke(action))
    End Sub

    ''' <summary>Waits until every click has run to its end, with the dialogs that it showed closed.</summary>
    Public Sub Idle()
        For Each click In Clicks
            If Not click.AsyncWaitHandle.WaitOne(30000) Then Throw New TimeoutException()
        Next
        Clicks.Clear()
    End Sub

    ''' <summary>Raises a control's mouse or key event, as the control does on a user's input.</summary>
    Public Sub Raise(target As Control, handler As String, e As EventArgs)
        GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    Public Sub Menu(top As String, item As String)
        Idle()
        Dim strip = Main.Controls.OfType(Of MenuStrip)().Single()
        Dim parent = strip.Items.OfType(Of ToolStripMenuItem)().Single(Function(m) m.Text = top)
        Later(Sub() parent.DropDownItems.OfType(Of ToolStripMenuItem)().Single(Function(m) m.Text = item).PerformClick())
    End Sub

    Public Function Dialog(title As String) As Form
        Return WaitFor(Function() Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Text = title AndAlso f.Visible))
    End Function

    Public Sub Press(form As Form, button As String)
        Run(Sub() form.Controls.OfType(Of Button)().Single(Function(b) b.Text = button).PerformClick())
    End Sub

    ''' <summary>Fills Mono's open or save dialog: the file type, then the full name, then its button.</summary>
    Public Sub ChooseFile(title As String, button As String, name As String, type As String)
        Dim d = Dialog(title)
        Run(Sub()
                Dim boxes = d.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox))
                boxes.Single(Function(c) c.Items.Contains(type)).SelectedItem = type
                boxes.Single(Function(c) Not c.Items.Contains(type)).Text = name
            End Sub)
        Press(d, button)
    End Sub

    ''' <summary>Reads the text of the MsgBox with this title and confirms it.</summary>
    Public Function Message(title As String) As String
        Dim box = Dialog(title)
        Dim text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
        Press(box, "OK")
        Return text
    End Function

    Public Function List() As ListView
        Return Main.Controls.OfType(Of ListView)().Single()
    End Function

    Public Function Rows() As String()
        Idle()
        Return Ask(Function() List().Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(0).Text & " = " & r.SubItems(1).Text).ToArray())
    End Function

    Public Sub OpenFile(name As String, type As String)
        Menu("Файл", "Открыть")
        ChooseFile("Open", "Open", name, type)
        Idle()
    End Sub

    ''' <summary>A copy of the test data under this name in a fresh folder.</summary>
    Public Function Sample(name As String) As String
        Dim copy = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), name)
        Directory.CreateDirectory(Path.GetDirectoryName(copy))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "sample.po"), copy)
        Return copy
    End Function

    ''' <summary>Runs msgfmt or msgunfmt of Debian's gettext and returns what it prints.</summary>
    Public Function Gettext(tool As String, arguments As String) As String
        Dim p = Process.Start(New ProcessStartInfo(tool, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function
End Module
