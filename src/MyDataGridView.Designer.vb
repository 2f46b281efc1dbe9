<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyDataGridView
    Inherits System.Windows.Forms.DataGridView

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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
        Me.MyBindingNavigator1 = New galdelix.MyBindingNavigator()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MyBindingNavigator1
        '
        Me.MyBindingNavigator1.AutoSize = True
        Me.MyBindingNavigator1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MyBindingNavigator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBindingNavigator1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MyBindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.MyBindingNavigator1.Name = "MyBindingNavigator1"
        Me.MyBindingNavigator1.Size = New System.Drawing.Size(525, 33)
        Me.MyBindingNavigator1.TabIndex = 0
        '
        'MyDataGridView
        '
        Me.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RowTemplate.Height = 24
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents MyBindingNavigator1 As galdelix.MyBindingNavigator

End Class
