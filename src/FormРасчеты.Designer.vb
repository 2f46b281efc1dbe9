<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormРасчеты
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormРасчеты))
        Me.CheckBoxРасчетСальдо = New System.Windows.Forms.CheckBox()
        Me.GroupBoxРасчеты = New System.Windows.Forms.GroupBox()
        Me.CheckBoxДобавлениеГруппПроводок = New System.Windows.Forms.CheckBox()
        Me.CheckBoxЗакрытиеПериода = New System.Windows.Forms.CheckBox()
        Me.IsOpenFormReports = New System.Windows.Forms.CheckBox()
        Me.CheckBoxРасчетБаланса = New System.Windows.Forms.CheckBox()
        Me.Надпись1380 = New System.Windows.Forms.Label()
        Me.Надпись58 = New System.Windows.Forms.Label()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.GroupBoxДата = New System.Windows.Forms.GroupBox()
        Me.ButYear = New System.Windows.Forms.Button()
        Me.ButPrevYear = New System.Windows.Forms.Button()
        Me.Date2 = New galdelix.Controls.MyDateTimePicker()
        Me.Date1 = New galdelix.Controls.MyDateTimePicker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ListBoxГод = New System.Windows.Forms.ListBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBoxРасчеты.SuspendLayout()
        Me.GroupBoxДата.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBoxРасчетСальдо
        '
        Me.CheckBoxРасчетСальдо.AutoSize = True
        Me.CheckBoxРасчетСальдо.Checked = True
        Me.CheckBoxРасчетСальдо.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxРасчетСальдо.Location = New System.Drawing.Point(31, 106)
        Me.CheckBoxРасчетСальдо.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxРасчетСальдо.Name = "CheckBoxРасчетСальдо"
        Me.CheckBoxРасчетСальдо.Size = New System.Drawing.Size(268, 21)
        Me.CheckBoxРасчетСальдо.TabIndex = 0
        Me.CheckBoxРасчетСальдо.Text = "Расчет сальдо по всем проводкам" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CheckBoxРасчетСальдо.UseVisualStyleBackColor = True
        '
        'GroupBoxРасчеты
        '
        Me.GroupBoxРасчеты.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxРасчеты.Controls.Add(Me.CheckBoxДобавлениеГруппПроводок)
        Me.GroupBoxРасчеты.Controls.Add(Me.CheckBoxЗакрытиеПериода)
        Me.GroupBoxРасчеты.Controls.Add(Me.IsOpenFormReports)
        Me.GroupBoxРасчеты.Controls.Add(Me.CheckBoxРасчетБаланса)
        Me.GroupBoxРасчеты.Controls.Add(Me.CheckBoxРасчетСальдо)
        Me.GroupBoxРасчеты.Location = New System.Drawing.Point(11, 144)
        Me.GroupBoxРасчеты.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxРасчеты.Name = "GroupBoxРасчеты"
        Me.GroupBoxРасчеты.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxРасчеты.Size = New System.Drawing.Size(481, 213)
        Me.GroupBoxРасчеты.TabIndex = 1
        Me.GroupBoxРасчеты.TabStop = False
        Me.GroupBoxРасчеты.Text = "Список расчетов"
        '
        'CheckBoxДобавлениеГруппПроводок
        '
        Me.CheckBoxДобавлениеГруппПроводок.Checked = True
        Me.CheckBoxДобавлениеГруппПроводок.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxДобавлениеГруппПроводок.Location = New System.Drawing.Point(31, 26)
        Me.CheckBoxДобавлениеГруппПроводок.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxДобавлениеГруппПроводок.Name = "CheckBoxДобавлениеГруппПроводок"
        Me.CheckBoxДобавлениеГруппПроводок.Size = New System.Drawing.Size(332, 42)
        Me.CheckBoxДобавлениеГруппПроводок.TabIndex = 0
        Me.CheckBoxДобавлениеГруппПроводок.Text = "Добавление дополнительных, групповых проводок по базе данных"
        Me.CheckBoxДобавлениеГруппПроводок.UseVisualStyleBackColor = True
        '
        'CheckBoxЗакрытиеПериода
        '
        Me.CheckBoxЗакрытиеПериода.AutoSize = True
        Me.CheckBoxЗакрытиеПериода.Checked = True
        Me.CheckBoxЗакрытиеПериода.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxЗакрытиеПериода.Location = New System.Drawing.Point(31, 76)
        Me.CheckBoxЗакрытиеПериода.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxЗакрытиеПериода.Name = "CheckBoxЗакрытиеПериода"
        Me.CheckBoxЗакрытиеПериода.Size = New System.Drawing.Size(265, 21)
        Me.CheckBoxЗакрытиеПериода.TabIndex = 0
        Me.CheckBoxЗакрытиеПериода.Text = "Закрытие периода за месяц и год "
        Me.CheckBoxЗакрытиеПериода.UseVisualStyleBackColor = True
        '
        'IsOpenFormReports
        '
        Me.IsOpenFormReports.AutoSize = True
        Me.IsOpenFormReports.Location = New System.Drawing.Point(31, 174)
        Me.IsOpenFormReports.Margin = New System.Windows.Forms.Padding(4)
        Me.IsOpenFormReports.Name = "IsOpenFormReports"
        Me.IsOpenFormReports.Size = New System.Drawing.Size(218, 21)
        Me.IsOpenFormReports.TabIndex = 0
        Me.IsOpenFormReports.Text = "Открыть форму с отчетами"
        Me.IsOpenFormReports.UseVisualStyleBackColor = True
        Me.IsOpenFormReports.Visible = False
        '
        'CheckBoxРасчетБаланса
        '
        Me.CheckBoxРасчетБаланса.AutoSize = True
        Me.CheckBoxРасчетБаланса.Checked = True
        Me.CheckBoxРасчетБаланса.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxРасчетБаланса.Location = New System.Drawing.Point(32, 135)
        Me.CheckBoxРасчетБаланса.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxРасчетБаланса.Name = "CheckBoxРасчетБаланса"
        Me.CheckBoxРасчетБаланса.Size = New System.Drawing.Size(331, 21)
        Me.CheckBoxРасчетБаланса.TabIndex = 0
        Me.CheckBoxРасчетБаланса.Text = "Расчет БАЛАНСА и финасовых результатов"
        Me.CheckBoxРасчетБаланса.UseVisualStyleBackColor = True
        '
        'Надпись1380
        '
        Me.Надпись1380.AutoSize = True
        Me.Надпись1380.Location = New System.Drawing.Point(17, 28)
        Me.Надпись1380.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Надпись1380.Name = "Надпись1380"
        Me.Надпись1380.Size = New System.Drawing.Size(27, 17)
        Me.Надпись1380.TabIndex = 42
        Me.Надпись1380.Text = "от:"
        Me.Надпись1380.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Надпись58
        '
        Me.Надпись58.AutoSize = True
        Me.Надпись58.Location = New System.Drawing.Point(17, 58)
        Me.Надпись58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Надпись58.Name = "Надпись58"
        Me.Надпись58.Size = New System.Drawing.Size(29, 17)
        Me.Надпись58.TabIndex = 43
        Me.Надпись58.Text = "до:"
        Me.Надпись58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cancel
        '
        Me.Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(388, 377)
        Me.Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(104, 39)
        Me.Cancel.TabIndex = 7
        Me.Cancel.Text = "&Отмена"
        '
        'OK
        '
        Me.OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK.Location = New System.Drawing.Point(285, 377)
        Me.OK.Margin = New System.Windows.Forms.Padding(4)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(95, 39)
        Me.OK.TabIndex = 6
        Me.OK.Text = "&ОК"
        '
        'GroupBoxДата
        '
        Me.GroupBoxДата.Controls.Add(Me.ButYear)
        Me.GroupBoxДата.Controls.Add(Me.ButPrevYear)
        Me.GroupBoxДата.Controls.Add(Me.Date2)
        Me.GroupBoxДата.Controls.Add(Me.Date1)
        Me.GroupBoxДата.Controls.Add(Me.Надпись58)
        Me.GroupBoxДата.Controls.Add(Me.Надпись1380)
        Me.GroupBoxДата.Location = New System.Drawing.Point(11, 11)
        Me.GroupBoxДата.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxДата.Name = "GroupBoxДата"
        Me.GroupBoxДата.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxДата.Size = New System.Drawing.Size(481, 125)
        Me.GroupBoxДата.TabIndex = 8
        Me.GroupBoxДата.TabStop = False
        Me.GroupBoxДата.Text = "Период расчета данных"
        '
        'ButYear
        '
        Me.ButYear.Location = New System.Drawing.Point(196, 88)
        Me.ButYear.Name = "ButYear"
        Me.ButYear.Size = New System.Drawing.Size(113, 34)
        Me.ButYear.TabIndex = 46
        Me.ButYear.Text = "Текущий год"
        Me.ButYear.UseVisualStyleBackColor = True
        '
        'ButPrevYear
        '
        Me.ButPrevYear.Location = New System.Drawing.Point(56, 88)
        Me.ButPrevYear.Name = "ButPrevYear"
        Me.ButPrevYear.Size = New System.Drawing.Size(134, 34)
        Me.ButPrevYear.TabIndex = 46
        Me.ButPrevYear.Text = "Весь период"
        Me.ButPrevYear.UseVisualStyleBackColor = True
        '
        'Date2
        '
        Me.Date2.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Date2.Location = New System.Drawing.Point(56, 53)
        Me.Date2.Margin = New System.Windows.Forms.Padding(4)
        Me.Date2.Name = "Date2"
        Me.Date2.Size = New System.Drawing.Size(253, 28)
        Me.Date2.TabIndex = 44
        Me.Date2.Value = New Date(2013, 7, 12, 17, 28, 22, 999)
        '
        'Date1
        '
        Me.Date1.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Date1.Location = New System.Drawing.Point(56, 22)
        Me.Date1.Margin = New System.Windows.Forms.Padding(4)
        Me.Date1.Name = "Date1"
        Me.Date1.Size = New System.Drawing.Size(253, 28)
        Me.Date1.TabIndex = 45
        Me.Date1.Value = New Date(2013, 7, 12, 17, 28, 22, 999)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(86, 365)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(66, 66)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'ListBoxГод
        '
        Me.ListBoxГод.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxГод.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ListBoxГод.FormattingEnabled = True
        Me.ListBoxГод.ItemHeight = 19
        Me.ListBoxГод.Location = New System.Drawing.Point(388, 32)
        Me.ListBoxГод.Margin = New System.Windows.Forms.Padding(0)
        Me.ListBoxГод.Name = "ListBoxГод"
        Me.ListBoxГод.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxГод.Size = New System.Drawing.Size(87, 289)
        Me.ListBoxГод.TabIndex = 48
        '
        'BackgroundWorker1
        '
        '
        'FormРасчеты
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(504, 446)
        Me.Controls.Add(Me.ListBoxГод)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBoxДата)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.GroupBoxРасчеты)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "FormРасчеты"
        Me.Padding = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Расчеты программы"
        Me.GroupBoxРасчеты.ResumeLayout(False)
        Me.GroupBoxРасчеты.PerformLayout()
        Me.GroupBoxДата.ResumeLayout(False)
        Me.GroupBoxДата.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxРасчетСальдо As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxРасчеты As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxЗакрытиеПериода As System.Windows.Forms.CheckBox
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Date2 As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Date1 As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Надпись1380 As System.Windows.Forms.Label
    Friend WithEvents Надпись58 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxДата As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxДобавлениеГруппПроводок As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxРасчетБаланса As System.Windows.Forms.CheckBox
    Friend WithEvents ButYear As System.Windows.Forms.Button
    Friend WithEvents ButPrevYear As System.Windows.Forms.Button
    Friend WithEvents IsOpenFormReports As System.Windows.Forms.CheckBox
    Friend WithEvents ListBoxГод As System.Windows.Forms.ListBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
