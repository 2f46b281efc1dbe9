Namespace Controls

    ''' <summary>
    ''' Opens the program's forms by name, as the registry's menus name them.
    ''' </summary>
    Public NotInheritable Class MyEvents

        ''' <summary>
        ''' Creates the form galdelix.FormName, makes its menu the current one, gives it Tag
        ''' ({PageNavigator, mode} for a card) and shows it.
        ''' </summary>
        Public Shared Sub OpenFormByTag(ByVal FormName As String, ByVal Tag As Object)
            Dim FormType As Type = GetType(MyEvents).Assembly.GetType("galdelix." & FormName)
            If FormType Is Nothing OrElse Not GetType(Form).IsAssignableFrom(FormType) Then
                MsgBox("Форма " & FormName & " не найдена", MsgBoxStyle.Critical)
                Return
            End If
            Dim Menu As Core.Menus = Core.INIT.AllMenus.Find(Function(m) String.Equals(m.FormName, FormName, StringComparison.OrdinalIgnoreCase))
            If Menu IsNot Nothing Then Core.INIT.CurrentMenu = Menu
            Dim Form1 As Form = CType(Activator.CreateInstance(FormType), Form)
            Form1.Tag = Tag
            Form1.Show()
        End Sub

        ''' <summary>
        ''' Opens the form of a menu on its first record.
        ''' </summary>
        Public Shared Sub MenuOpen_Click(ByVal MenuID As Integer)
            Dim Menu As Core.Menus = Core.INIT.AllMenus.Find(Function(m) m.MenuID = MenuID)
            If Menu Is Nothing Then
                MsgBox("Меню " & MenuID & " не найдено", MsgBoxStyle.Critical)
                Return
            End If
            OpenFormByTag(Menu.FormName, New Object() {New PageNavigator, "edit"})
        End Sub

    End Class

End Namespace
