Imports System.IO
Imports System.Text

''' <summary>
''' Shared state between openfiles and savefiles. ms, EnglishLine, English and Info must all come
''' from the same load, because saving rebuilds the header from them.
''' </summary>
Module LocalModule
    Public Info As New ListBox
    Public English() As String = Nothing
    Public Russian() As String = Nothing
    Public EnglishLine As Integer = 0
    Public rusms As New ListBox
    Public engms As New ListBox
    Public File_Path As String
    Public ms() As String 'Загрузека исходный файл 
    Public Sub openfiles()
        Dim ofv As New OpenFileDialog
        ofv.Filter = "Machine Object File|*.mo|Portable Object File|*.po"
        If (ofv.ShowDialog = Windows.Forms.DialogResult.OK) Then
            localization.Text = "Редактор файлов локализации - [" & Path.GetFileName(ofv.FileName) & "]"
            File_Path = ofv.FileName
            Info.Items.Clear()
            localization.ListView1.Items.Clear()
            rusms.Items.Clear()
            engms.Items.Clear()
            ' Only a .mo load sets these two. A .po keeps all its header lines in Info.
            EnglishLine = 0
            English = Nothing
            ' Even a .mo file is read as UTF-8 lines. The NUL-separated strings are split apart
            ' below.
            ms = File.ReadAllLines(ofv.FileName, System.Text.Encoding.UTF8)
            If (Path.GetExtension(ofv.FileName) = ".mo") Then
                Dim i As Integer
                Dim rus_idx As Integer = -1
                For i = 0 To ms.Length - 1 Step 1
                    ' The marker line divides the file. The line above it holds the NUL-separated
                    ' originals, the lines after it are header fields, and the last line holds the
                    ' translations.
                    If ms(i).Contains("Report-Msgid-Bugs-To:") = True Then
                        'Находим строку с 
                        'Report-Msgid-Bugs-To:/ 
                        'Получаем номер строки на 1 выше
                        'i = Report-Msgid-Bugs-To:, -1, чтобы была на строку выше.
                        EnglishLine = i - 1
                        'EnglishLine сохраняем номер	строки в глоальной переменной
                        ' для ручного удаления заголовков левых.
                        Exit For
                    Else
                        ' EnglishLine stays at the last line until the marker is found. Later,
                        ' EnglishLine = ms.Length - 1 means no marker, so the file is read as
                        ' untranslated.
                        EnglishLine = ms.Length - 1
                    End If
                Next
                English = ms(EnglishLine).Split(vbNullChar)
                If EnglishLine <> ms.Length - 1 Then
                    Russian = ms(ms.Length - 1).Split(vbNullChar)
                    ' This includes the marker line itself. The last line is excluded.
                    For i = EnglishLine + 1 To ms.Length - 2 Step 1
                        Info.Items.Add(ms(i))
                    Next
                End If
                For i = 0 To English.Length - 1
                    ' rus_idx starts at -1 and counts the first segment (the 4-byte magic number
                    ' when no newline byte falls in the binary tables) and the segments of at most
                    ' 2 characters. It is the offset from a translation to its original. Example:
                    ' three counted segments give rus_idx 2, so Russian(1) pairs with English(3).
                    If i = 0 OrElse English(i).Length() <= 2 Then
                        rus_idx += 1
                    End If
                Next
                If EnglishLine <> ms.Length - 1 Then
                    ' The first and last translation segments are skipped, because i + 1 runs from
                    ' 1 to Length - 2.
                    For i = 0 To Russian.Length - 3 Step 1
                        ' An empty translation pairs with the original one place earlier than the
                        ' usual offset.
                        If Russian(i + 1) <> Nothing Then
                            'Defalut
                            Dim lvi As New ListViewItem(PoText(English(i + rus_idx + 1)))
                            lvi.SubItems.Add(PoText(Russian(i + 1)))
                            localization.ListView1.Items.Add(lvi)
                        Else
                            'Добавление имён файлов отдельной строкой.
                            ' Они находятся в строке i+1 
                            Dim lvi As New ListViewItem(PoText(English(i + rus_idx)))
                            lvi.SubItems.Add(PoText(Russian(i + 1)))
                            localization.ListView1.Items.Add(lvi)
                        End If
                    Next
                Else
                    'Чтение для не переведённого файла
                    ' The originals start at rus_idx, then come as many translations in the same
                    ' order, then the empty segment after the last NUL.
                    Dim count As Integer = (English.Length - 1 - rus_idx) \ 2
                    For i = rus_idx To rus_idx + count - 1 Step 1
                        'Добавляем по порядку в ListView
                        Dim lvi As New ListViewItem(PoText(English(i)))
                        lvi.SubItems.Add(PoText(English(i + count)))
                        localization.ListView1.Items.Add(lvi)
                    Next
                End If
            Else
                Dim i As Integer
                For i = 0 To ms.Length - 1 Step 1
                    ' For a String, <> Nothing is also False for an empty string, so blank lines
                    ' are skipped.
                    If ms(i) <> Nothing Then
                        Dim s() As String = ms(i).Split(Space(1))
                        If s(0) = "msgid" Then
                            If s(1) <> Nothing Then
                                Dim value_eng As String = ms(i).Replace("msgid ", "")
                                ' The enclosing quotes are stripped, and escaped ones inside stay.
                                ' Saving wraps the text in quotes again.
                                engms.Items.Add(value_eng.Substring(1, value_eng.Length - 2))
                            End If
                        ElseIf s(0) = "msgstr" Then
                            If s(1) <> Nothing Then
                                Dim value_rus As String = ms(i).Replace("msgstr ", "")
                                rusms.Items.Add(value_rus.Substring(1, value_rus.Length - 2))
                            End If
                        ElseIf ms(i).StartsWith("#") Then
                            ' Comments are not kept: saving writes only the header and the pairs.
                        ElseIf ms(i).StartsWith("""") AndAlso engms.Items.Count > rusms.Items.Count Then
                            ' A string on a line of its own continues the msgid or msgstr above it.
                            engms.Items(engms.Items.Count - 1) &= ms(i).Substring(1, ms(i).Length - 2)
                        ElseIf ms(i).StartsWith("""") AndAlso rusms.Items.Count > 1 Then
                            rusms.Items(rusms.Items.Count - 1) &= ms(i).Substring(1, ms(i).Length - 2)
                        Else
                            ' Header strings go to Info with the \n escapes and quotes removed.
                            ' Saving adds \n back to each line.
                            Info.Items.Add(ms(i).Replace("\n", "").Replace("""", ""))
                        End If
                    End If
                Next
                Dim ss As Integer
                ' Pairs are matched by position, so engms and rusms must stay aligned. Index 0 is
                ' the header entry with the empty msgid.
                For ss = 1 To rusms.Items.Count - 1 Step 1
                    Dim lvi As New ListViewItem(engms.Items.Item(ss).ToString)
                    lvi.SubItems.Add(rusms.Items.Item(ss).ToString)
                    localization.ListView1.Items.Add(lvi)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' There are three paths. A .mo target is written as .po into a temp folder and compiled with
    ''' msgfmt. A .mo source saved under another extension is written as text. A .po source is also
    ''' written as text.
    ''' </summary>
    Public Sub savefiles(ByVal save_path As String)
        'Сохраняем файл
        Dim temp As String
        If Path.GetExtension(save_path) = ".mo" Then
            ' Compiling requires the opened file to still exist on disk.
            If File.Exists(File_Path) = True Then
                If File.Exists(save_path) = True Then File.Delete(save_path)
                temp = CreateTempFolder()
                Dim value_source As String = Nothing
                ' A header block is written only when the loaded .mo had the marker line.
                If (EnglishLine <> ms.Length - 1) Then
                    value_source = "msgid """"" & vbCrLf & "msgstr """"" & vbCrLf
                    Try
                        value_source += """" & English(English.Length - 1) & "\n""" & vbCrLf
                    Catch ex As Exception
                        ' After a .po load English is Nothing, and the whole header is in Info.
                    End Try
                    Dim i As Integer
                    For i = 0 To Info.Items.Count - 1 Step 1
                        value_source &= ControlChars.Quote & Info.Items.Item(i) & "\n" & ControlChars.Quote & vbCrLf
                    Next
                    value_source += vbCrLf
                End If
                For i = 0 To localization.ListView1.Items.Count - 1 Step 1
                    value_source += ("msgid """ & localization.ListView1.Items.Item(i).SubItems(0).Text & """" & vbCrLf & _
                   "msgstr """ & localization.ListView1.Items.Item(i).SubItems(1).Text & """" & vbCrLf & vbCrLf)
                Next
                ' The .po name must match the base name used in the msgfmt arguments, because the
                ' arguments give it relative to WorkingDirectory.
                File.WriteAllText(temp & "\" & Path.GetFileNameWithoutExtension(save_path) & ".po", value_source)
                Dim p As New Process
                ' msgfmt.exe is started by its path in the folder from CreateTempFolder, which is
                ' also its WorkingDirectory, where the .po lies.
                p.StartInfo.FileName = temp & "\msgfmt.exe"
                p.StartInfo.WorkingDirectory = temp
                p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                ' Both paths are quoted so that names with spaces survive.
                p.StartInfo.Arguments = """" & Path.GetFileNameWithoutExtension(save_path) & ".po""" & " -o """ & save_path & """"
                If (p.Start = True) Then
                    MsgBox("Файл лоализациий был успешно отредактирован!", MsgBoxStyle.Information, "Готово")
                    Directory.Delete(temp, True)
                End If
            Else
                MsgBox("Исходный файл не доступен для редактирования.", MsgBoxStyle.Information, "Ошибка открытие")
            End If
        ElseIf Path.GetExtension(File_Path) = ".mo" Then
            If File_Path <> Nothing Then
                Dim value_file As String = Nothing
                If EnglishLine <> ms.Length - 1 Then
                    value_file = "msgid """"" & vbCrLf & "msgstr """"" & vbCrLf
                    value_file += """" & English(English.Length - 1) & "\n""" & vbCrLf
                    Dim i As Integer
                    For i = 0 To Info.Items.Count - 1 Step 1
                        value_file &= ControlChars.Quote & Info.Items.Item(i) & "\n" & ControlChars.Quote & vbCrLf
                    Next
                    value_file += vbCrLf
                End If
                Dim ii As Integer
                For ii = 0 To localization.ListView1.Items.Count - 1 Step 1
                    value_file += ("msgid """ & localization.ListView1.Items.Item(ii).SubItems(0).Text & """" & vbCrLf & _
                    "msgstr """ & localization.ListView1.Items.Item(ii).SubItems(1).Text & """" & vbCrLf & vbCrLf)
                Next
                File.WriteAllText(save_path, value_file)
            Else
                MsgBox("Исходный файл не доступен для сохранён.", MsgBoxStyle.Information, "Ошибка открытие")
            End If
        Else
            If File_Path <> Nothing Then
                Dim value_file As String = Nothing
                ' The header block is skipped only when Info holds exactly one line.
                If Info.Items.Count - 1 <> 0 Then
                    value_file = "msgid """"" & vbCrLf & "msgstr """"" & vbCrLf
                    Dim i As Integer
                    For i = 0 To Info.Items.Count - 1 Step 1
                        value_file &= ControlChars.Quote & Info.Items.Item(i) & "\n" & ControlChars.Quote & vbCrLf
                    Next
                    value_file += vbCrLf
                End If
                Dim ii As Integer
                For ii = 0 To localization.ListView1.Items.Count - 1 Step 1
                    value_file += ("msgid """ & localization.ListView1.Items.Item(ii).SubItems(0).Text & """" & vbCrLf & _
                    "msgstr """ & localization.ListView1.Items.Item(ii).SubItems(1).Text & """" & vbCrLf & vbCrLf)
                Next
                File.WriteAllText(save_path, value_file)
                MsgBox("Файл лоализациий был успешно сохранён!", MsgBoxStyle.Information, "Готово")
            Else
                MsgBox("Исходный файл не доступен для редактирования.", MsgBoxStyle.Information, "Ошибка открытие")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes a fresh random folder under the temp path and unpacks msgfmt.exe with its DLLs beside
    ''' it. The path is returned without a trailing separator, so callers append "\".
    ''' </summary>
    Public Function CreateTempFolder() As String
        Dim tmp As String = IO.Path.GetTempPath & _
    System.IO.Path.GetRandomFileName()
        Directory.CreateDirectory(tmp)
        My.Computer.FileSystem.WriteAllBytes(tmp & "\libgettextlib.dll", My.Resources.libgettextlib, False)
        My.Computer.FileSystem.WriteAllBytes(tmp & "\libgettextsrc.dll", My.Resources.libgettextsrc, False)
        My.Computer.FileSystem.WriteAllBytes(tmp & "\libiconv2.dll", My.Resources.libiconv2, False)
        My.Computer.FileSystem.WriteAllBytes(tmp & "\libintl3.dll", My.Resources.libintl3, False)
        My.Computer.FileSystem.WriteAllBytes(tmp & "\msgfmt.exe", My.Resources.msgfmt, False)
        Return tmp
    End Function
    ''' <summary>
    ''' Escapes the backslashes and quotes of a string read from a .mo: the form in which the text
    ''' of a .po is kept, and which saving writes between quotes.
    ''' </summary>
    Private Function PoText(ByVal text As String) As String
        Return text.Replace("\", "\\").Replace("""", "\""")
    End Function
End Module
