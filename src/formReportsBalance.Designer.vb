<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formReportsBalance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxChooseReport = New System.Windows.Forms.ComboBox()
        Me.ButExcel = New System.Windows.Forms.Button()
        Me.ButExcelALL = New System.Windows.Forms.Button()
        Me.ButWord = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(555, 11)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 49)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Экспорт в PDF"
        Me.ToolTip1.SetToolTip(Me.Button1, "Экспорт отчета в формат Adobe Reader")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboBoxChooseReport)
        Me.Panel1.Controls.Add(Me.ButExcel)
        Me.Panel1.Controls.Add(Me.ButExcelALL)
        Me.Panel1.Controls.Add(Me.ButWord)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(4, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1174, 80)
        Me.Panel1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 19)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Отчеты по программе"
        '
        'ComboBoxChooseReport
        '
        Me.ComboBoxChooseReport.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ComboBoxChooseReport.FormattingEnabled = True
        Me.ComboBoxChooseReport.Items.AddRange(New Object() {"01. Долги компаний", "02. Долги собственников (ИТОГИ)"})
        Me.ComboBoxChooseReport.Location = New System.Drawing.Point(18, 30)
        Me.ComboBoxChooseReport.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboBoxChooseReport.MaxDropDownItems = 20
        Me.ComboBoxChooseReport.Name = "ComboBoxChooseReport"
        Me.ComboBoxChooseReport.Size = New System.Drawing.Size(517, 30)
        Me.ComboBoxChooseReport.TabIndex = 1
        '
        'ButExcel
        '
        Me.ButExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButExcel.Location = New System.Drawing.Point(700, 11)
        Me.ButExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButExcel.Name = "ButExcel"
        Me.ButExcel.Size = New System.Drawing.Size(156, 49)
        Me.ButExcel.TabIndex = 0
        Me.ButExcel.Text = "Экспорт в Excel"
        Me.ButExcel.UseVisualStyleBackColor = True
        '
        'ButExcelALL
        '
        Me.ButExcelALL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButExcelALL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ButExcelALL.Location = New System.Drawing.Point(1016, 11)
        Me.ButExcelALL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButExcelALL.Name = "ButExcelALL"
        Me.ButExcelALL.Size = New System.Drawing.Size(143, 49)
        Me.ButExcelALL.TabIndex = 0
        Me.ButExcelALL.Text = "БАЛАНС"
        Me.ToolTip1.SetToolTip(Me.ButExcelALL, "Баланс и отчет о финансовых результатах в Excel")
        Me.ButExcelALL.UseVisualStyleBackColor = True
        '
        'ButWord
        '
        Me.ButWord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButWord.Location = New System.Drawing.Point(865, 11)
        Me.ButWord.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButWord.Name = "ButWord"
        Me.ButWord.Size = New System.Drawing.Size(143, 49)
        Me.ButWord.TabIndex = 0
        Me.ButWord.Text = "Экспорт в Word"
        Me.ButWord.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ReportViewer1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1182, 658)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer1.Location = New System.Drawing.Point(3, 92)
        Me.ReportViewer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(1176, 573)
        Me.ReportViewer1.TabIndex = 3
        '
        'formReportsBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1182, 658)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "formReportsBalance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Отчеты по программе"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxChooseReport As System.Windows.Forms.ComboBox
    Friend WithEvents ButExcel As System.Windows.Forms.Button
    Friend WithEvents ButWord As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButExcelALL As System.Windows.Forms.Button
    Private WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
End Class
