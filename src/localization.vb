''' <summary>
''' Lets the user edit translation pairs held in ListView1, where column 0 is the source text and
''' column 1 its translation. Double-clicking a row or searching loads the pair into the shared
''' editor_lines dialog. Only TextBox2 is copied back when the user confirms with OK, so the source
''' column never changes. The File menu passes the current File_Path, or a path picked in a save
''' dialog, to savefiles, and delegates opening to openfiles.
''' </summary>
Public Class localization

#Region "Поиск, отображение"
    ''' <summary>
    ''' Only the first selected row is edited. TextBox1 is filled just for reference, since it is
    ''' never read back.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        If ListView1.SelectedItems.Count > 0 Then
            editor_lines.TextBox1.Text = ListView1.SelectedItems(0).SubItems(0).Text
            editor_lines.TextBox2.Text = ListView1.SelectedItems(0).SubItems(1).Text
            If editor_lines.ShowDialog = Windows.Forms.DialogResult.OK Then
                ListView1.SelectedItems(0).SubItems(1).Text = editor_lines.TextBox2.Text
            End If
        End If
    End Sub

    Private Sub НайтиToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles НайтиToolStripMenuItem.Click
        If search.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Index 0 compares the search text exactly against column 0. Because this loop has no
            ' Exit For, each matching row opens the editor in turn.
            If search.ComboBox1.SelectedIndex = 0 Then
                Dim i As Integer
                For i = 0 To ListView1.Items.Count - 1
                    If search.TextBox1.Text = ListView1.Items.Item(i).SubItems(0).Text Then
                        editor_lines.TextBox1.Text = ListView1.Items.Item(i).SubItems(0).Text
                        editor_lines.TextBox2.Text = ListView1.Items.Item(i).SubItems(1).Text
                        If editor_lines.ShowDialog = Windows.Forms.DialogResult.OK Then
                            ListView1.Items.Item(i).SubItems(1).Text = editor_lines.TextBox2.Text
                        End If
                    End If
                Next i
            ElseIf search.ComboBox1.SelectedIndex = 1 Then
                Dim i As Integer
                ' Index 1 matches exactly on the translation column instead, and any other index
                ' does nothing.
                For i = 0 To ListView1.Items.Count - 1
                    If search.TextBox1.Text = ListView1.Items.Item(i).SubItems(1).Text Then
                        editor_lines.TextBox1.Text = ListView1.Items.Item(i).SubItems(0).Text
                        editor_lines.TextBox2.Text = ListView1.Items.Item(i).SubItems(1).Text
                        If editor_lines.ShowDialog = Windows.Forms.DialogResult.OK Then
                            ListView1.Items.Item(i).SubItems(1).Text = editor_lines.TextBox2.Text
                        End If
                        ' Leaving the loop here means only the first row with that translation is
                        ' offered for editing.
                        Exit For
                    End If
                Next i
            End If
        End If
    End Sub

#End Region

#Region "Файл"

    Private Sub ВыходToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ВыходToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub СохранитьКакToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьКакToolStripMenuItem1.Click
        Dim a As New SaveFileDialog
        a.Filter = "Machine Object File|*.mo|Portable Object File|*.po"
        ' The dialog is seeded with the current file's base name, and savefiles receives the full
        ' path the user chose.
        a.FileName = System.IO.Path.GetFileNameWithoutExtension(File_Path)
        If a.ShowDialog = Windows.Forms.DialogResult.OK Then savefiles(a.FileName)
    End Sub

    Private Sub СохранитьToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьToolStripMenuItem1.Click
        ' Writes to File_Path without showing a dialog.
        savefiles(File_Path)
    End Sub

    Private Sub ОткрытьToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ОткрытьToolStripMenuItem1.Click
        openfiles()
    End Sub

#End Region

End Class
