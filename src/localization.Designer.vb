<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class localization
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(localization))
        Me.ФайлToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ОткрытьToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.СохранитьToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.СохранитьКакToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ВыходToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.НастройкаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ПоискToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ScsacToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ФайлToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ОткрытьToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.СохранитьToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.СохранитьКакToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ВыходToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ПравкаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.НайтиToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ФайлToolStripMenuItem
        '
        Me.ФайлToolStripMenuItem.Name = "ФайлToolStripMenuItem"
        Me.ФайлToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ФайлToolStripMenuItem.Text = "Файл"
        '
        'ОткрытьToolStripMenuItem
        '
        Me.ОткрытьToolStripMenuItem.Name = "ОткрытьToolStripMenuItem"
        Me.ОткрытьToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ОткрытьToolStripMenuItem.Text = "Открыть"
        '
        'СохранитьToolStripMenuItem
        '
        Me.СохранитьToolStripMenuItem.Name = "СохранитьToolStripMenuItem"
        Me.СохранитьToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.СохранитьToolStripMenuItem.Text = "Сохранить"
        '
        'СохранитьКакToolStripMenuItem
        '
        Me.СохранитьКакToolStripMenuItem.Name = "СохранитьКакToolStripMenuItem"
        Me.СохранитьКакToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.СохранитьКакToolStripMenuItem.Text = "Сохранить как..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'ВыходToolStripMenuItem
        '
        Me.ВыходToolStripMenuItem.Name = "ВыходToolStripMenuItem"
        Me.ВыходToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ВыходToolStripMenuItem.Text = "Выход"
        '
        'НастройкаToolStripMenuItem
        '
        Me.НастройкаToolStripMenuItem.Name = "НастройкаToolStripMenuItem"
        Me.НастройкаToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.НастройкаToolStripMenuItem.Text = "Правка"
        '
        'ПоискToolStripMenuItem
        '
        Me.ПоискToolStripMenuItem.Name = "ПоискToolStripMenuItem"
        Me.ПоискToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ПоискToolStripMenuItem.Text = "Найти"
        '
        'ListView1
        '
        Me.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.AllowDrop = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 24)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(627, 248)
        Me.ListView1.TabIndex = 6
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Исходный текст"
        Me.ColumnHeader1.Width = 309
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Перевод"
        Me.ColumnHeader2.Width = 295
        '
        'ScsacToolStripMenuItem
        '
        Me.ScsacToolStripMenuItem.Name = "ScsacToolStripMenuItem"
        Me.ScsacToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.ScsacToolStripMenuItem.Text = "scsac"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ФайлToolStripMenuItem1, Me.ПравкаToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(627, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ФайлToolStripMenuItem1
        '
        Me.ФайлToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ОткрытьToolStripMenuItem1, Me.СохранитьToolStripMenuItem1, Me.СохранитьКакToolStripMenuItem1, Me.ToolStripSeparator2, Me.ВыходToolStripMenuItem1})
        Me.ФайлToolStripMenuItem1.Name = "ФайлToolStripMenuItem1"
        Me.ФайлToolStripMenuItem1.Size = New System.Drawing.Size(48, 20)
        Me.ФайлToolStripMenuItem1.Text = "Файл"
        '
        'ОткрытьToolStripMenuItem1
        '
        Me.ОткрытьToolStripMenuItem1.Name = "ОткрытьToolStripMenuItem1"
        Me.ОткрытьToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.ОткрытьToolStripMenuItem1.Text = "Открыть"
        '
        'СохранитьToolStripMenuItem1
        '
        Me.СохранитьToolStripMenuItem1.Name = "СохранитьToolStripMenuItem1"
        Me.СохранитьToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.СохранитьToolStripMenuItem1.Text = "Сохранить"
        '
        'СохранитьКакToolStripMenuItem1
        '
        Me.СохранитьКакToolStripMenuItem1.Name = "СохранитьКакToolStripMenuItem1"
        Me.СохранитьКакToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.СохранитьКакToolStripMenuItem1.Text = "Сохранить как..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'ВыходToolStripMenuItem1
        '
        Me.ВыходToolStripMenuItem1.Name = "ВыходToolStripMenuItem1"
        Me.ВыходToolStripMenuItem1.Size = New System.Drawing.Size(162, 22)
        Me.ВыходToolStripMenuItem1.Text = "Выход"
        '
        'ПравкаToolStripMenuItem
        '
        Me.ПравкаToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.НайтиToolStripMenuItem})
        Me.ПравкаToolStripMenuItem.Name = "ПравкаToolStripMenuItem"
        Me.ПравкаToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ПравкаToolStripMenuItem.Text = "Правка"
        '
        'НайтиToolStripMenuItem
        '
        Me.НайтиToolStripMenuItem.Name = "НайтиToolStripMenuItem"
        Me.НайтиToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.НайтиToolStripMenuItem.Text = "Найти..."
        '
        'localization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 272)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "localization"
        Me.Text = "Редактор файлов локализации"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ФайлToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ОткрытьToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СохранитьToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СохранитьКакToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ВыходToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents НастройкаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ПоискToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ScsacToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ФайлToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ОткрытьToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СохранитьToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents СохранитьКакToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ВыходToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ПравкаToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents НайтиToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
