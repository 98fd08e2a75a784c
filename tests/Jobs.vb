''' <summary>
''' The jobs of the program, run on one running program in the order of the names: nothing is
''' open at the second step, and the last step closes the program.
''' </summary>
<TestCaseOrderer("gettextedtr.Tests.ByName", "gettextedtr.Tests")>
Public Class Jobs
    Private Shared ReadOnly Pairs As String() = {"Open file = Открыть файл", "Save changes = Сохранить изменения", "Quit program = Выйти из программы", "Say \""hi\"" twice = Скажи \""привет\"" дважды"}
    ' msgfmt sorts a .mo's messages by their original, so a .mo lists them in this order.
    Private Shared ReadOnly SortedPairs As String() = {Pairs(0), Pairs(2), Pairs(1), Pairs(3)}

    Public Sub New()
        Gui.Start()
    End Sub

    Private Shared Function Editor() As Form
        Return Dialog("Редактирование")
    End Function

    Private Shared Function Field(form As Form, name As String) As String
        Return Ask(Function() form.Controls(name).Text)
    End Function

    Private Shared Sub DoubleClickRow(index As Integer)
        Idle()
        Later(Sub()
                  Dim row = List().Items(index)
                  row.Selected = True
                  Dim at = row.Bounds.Location
                  Raise(List(), "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, at.X + 2, at.Y + 2, 0))
              End Sub)
    End Sub

    ''' <summary>Edits through the editor dialog and waits for the new text in the list.</summary>
    Private Shared Sub EditRow(index As Integer, translation As String)
        DoubleClickRow(index)
        Dim d = Editor()
        Run(Sub() d.Controls("TextBox2").Text = translation)
        Press(d, "OK")
        Idle()
    End Sub

    Private Shared Function Find(text As String, kind As Integer) As Form
        Menu("Правка", "Найти...")
        Dim d = Dialog("Найти")
        Run(Sub()
                d.Controls("TextBox1").Text = text
                DirectCast(d.Controls("ComboBox1"), ComboBox).SelectedIndex = kind
            End Sub)
        Return d
    End Function

    <Fact>
    Public Sub Step01_Start_ShowsEmptyMainWindowWithMenus()
        Assert.Equal("Редактор файлов локализации", Ask(Function() Main.Text))
        Assert.True(Ask(Function() Main.Visible))
        Assert.Equal(2, Ask(Function() List().Columns.Count))
        Assert.Empty(Rows())
        Assert.Equal({"Файл", "Правка"}, Ask(Function() Main.Controls.OfType(Of MenuStrip)().Single().Items.Cast(Of ToolStripItem)().Select(Function(m) m.Text).ToArray()))
    End Sub

    <Fact>
    Public Sub Step02_Save_WithNothingOpen_OnlyWarns()
        Menu("Файл", "Сохранить")
        Assert.Equal("Исходный файл не доступен для редактирования.", Message("Ошибка открытие"))
        Assert.Equal("Редактор файлов локализации", Ask(Function() Main.Text))
    End Sub

    <Fact>
    Public Sub Step03_OpenPo_ListsPairsWithoutHeader()
        OpenFile(Sample("open.po"), "Portable Object File")
        Assert.Equal("Редактор файлов локализации - [open.po]", Ask(Function() Main.Text))
        Assert.Equal(Pairs, Rows())
    End Sub

    <Fact>
    Public Sub Step04_Edit_OkWritesTranslation_CancelLeavesIt()
        OpenFile(Sample("edit.po"), "Portable Object File")
        DoubleClickRow(1)
        Dim d = Editor()
        Assert.Equal("Save changes", Field(d, "TextBox1"))
        Assert.Equal("Сохранить изменения", Field(d, "TextBox2"))
        Run(Sub() d.Controls("TextBox2").Text = "Отменено")
        Press(d, "Отмена")
        Assert.Equal(Pairs, Rows())

        EditRow(1, "Записать")
        Assert.Equal("Save changes = Записать", Rows()(1))
    End Sub

    <Fact>
    Public Sub Step05_Find_ByOriginalOrTranslation_OpensEditor()
        OpenFile(Sample("find.po"), "Portable Object File")
        Press(Find("Quit program", 0), "Найти")
        Dim d = Editor()
        Assert.Equal("Выйти из программы", Field(d, "TextBox2"))
        Press(d, "Отмена")

        Dim s = Find("Сохранить изменения", 1)
        Later(Sub() Raise(s.Controls("TextBox1"), "OnKeyUp", New KeyEventArgs(Keys.Enter)))
        d = Editor()
        Assert.Equal("Save changes", Field(d, "TextBox1"))
        Press(d, "Отмена")

        ' After a search, Отмена still only closes the next one: its click ends with no editor shown.
        Press(Find("Quit program", 0), "Отмена")
        Idle()
    End Sub

    <Fact>
    Public Sub Step06_SavePo_WritesHeaderAndEditedPairs()
        Dim po = Sample("save.po")
        OpenFile(po, "Portable Object File")
        EditRow(0, "Открыть")
        Menu("Файл", "Сохранить")
        Assert.Equal("Файл лоализациий был успешно сохранён!", Message("Готово"))
        Dim text = File.ReadAllText(po)
        Assert.Contains("""Project-Id-Version: sample 1.0\n""", text)
        Assert.Contains("""Content-Type: text/plain; charset=UTF-8\n""", text)
        Assert.Contains("msgid ""Open file""" & vbCrLf & "msgstr ""Открыть""", text)
        Assert.DoesNotContain("main.c", text)

        OpenFile(po, "Portable Object File")
        Assert.Equal({"Open file = Открыть", Pairs(1), Pairs(2), Pairs(3)}, Rows())
    End Sub

    ''' <summary>
    ''' The test data under this name, less its first lines, and the .mo that msgfmt compiles from it
    ''' beside it.
    ''' </summary>
    Private Shared Function CompiledSample(name As String, Optional skip As Integer = 0) As String
        Dim po = Sample(name & ".po")
        File.WriteAllLines(po, File.ReadAllLines(po).Skip(skip))
        Dim mo = Path.ChangeExtension(po, ".mo")
        Gettext("msgfmt", """" & po & """ -o """ & mo & """")
        Return mo
    End Function

    ''' <summary>
    ''' Waits until msgunfmt reads the pair from the saved .mo, then confirms the message: the temp
    ''' folder with msgfmt goes on the confirmation, so msgfmt must be done by then.
    ''' </summary>
    Private Shared Sub ConfirmCompiled(mo As String, original As String, translation As String)
        Dim done = Dialog("Готово")
        WaitFor(Function() If(Gettext("msgunfmt", """" & mo & """").Contains("msgid """ & original & """" & vbLf & "msgstr """ & translation & """"), done, Nothing))
        Assert.Equal("Файл лоализациий был успешно отредактирован!", Message("Готово"))
    End Sub

    <Fact>
    Public Sub Step07_OpenMo_PairsEachOriginalWithItsTranslation()
        OpenFile(CompiledSample("open"), "Machine Object File")
        Assert.Equal(SortedPairs, Rows())

        ' With no header there is no marker line: the originals and translations share the last line.
        OpenFile(CompiledSample("bare", 9), "Machine Object File")
        Assert.Equal(SortedPairs, Rows())
    End Sub

    <Fact>
    Public Sub Step08_SaveMo_CompilesEditedPairs()
        Dim mo = CompiledSample("compile")
        OpenFile(mo, "Machine Object File")
        EditRow(2, "Записать")
        Menu("Файл", "Сохранить")
        ConfirmCompiled(mo, "Save changes", "Записать")

        OpenFile(Path.ChangeExtension(mo, ".po"), "Portable Object File")
        EditRow(0, "Открыть")
        Menu("Файл", "Сохранить как...")
        ChooseFile("Save As", "Save", Path.Combine(Path.GetDirectoryName(mo), "saveas"), "Machine Object File")
        ConfirmCompiled(Path.Combine(Path.GetDirectoryName(mo), "saveas.mo"), "Open file", "Открыть")
    End Sub

    <Fact>
    Public Sub Step09_SaveMoAsPo_KeepsHeaderAndPairs()
        Dim mo = CompiledSample("convert")
        OpenFile(mo, "Machine Object File")
        Menu("Файл", "Сохранить как...")
        ChooseFile("Save As", "Save", Path.Combine(Path.GetDirectoryName(mo), "converted"), "Portable Object File")
        Dim converted = Path.Combine(Path.GetDirectoryName(mo), "converted.po")
        OpenFile(converted, "Portable Object File")
        Assert.Equal(SortedPairs, Rows())
        Dim text = File.ReadAllText(converted)
        Assert.StartsWith("msgid """"" & vbCrLf & "msgstr """"" & vbCrLf & """Project-Id-Version: sample 1.0\n""", text)
        Assert.Contains("""Content-Transfer-Encoding: 8bit\n""", text)
    End Sub

    <Fact>
    Public Sub Step99_Exit_EndsProgram()
        Menu("Файл", "Выход")
        Assert.True(AppThread.Join(10000))
    End Sub
End Class
