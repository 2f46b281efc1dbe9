Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The company's database made anew from its script, read directly; message boxes answered.
''' </summary>
Public Module TestSupport

    Public ReadOnly Property Folder As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    ''' <summary>
    ''' Deletes the databases so that they are made again from their scripts, and starts the
    ''' framework as the program's start does.
    ''' </summary>
    Public Sub FreshData()
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(Folder, "App_Data"), "*.mdb")
            IO.File.Delete(file)
        Next
        galdelix.Core.INIT.Initialize()
        Using connection = galdelix.Core.INIT.GetConnection(galdelix.Core.INIT.LoginConnectionID)
            connection.Open()
        End Using
    End Sub

    Public Function Query(ByVal SQL As String, ByVal ParamArray Values() As Object) As DataTable
        Dim table As New DataTable
        Using connection As New SqliteConnection("Data Source=" & IO.Path.Combine(Folder, "App_Data", "Баланс предприятия_Пример_01.mdb"))
            connection.Open()
            Using adapter As New SqliteDataAdapter(SQL, connection)
                For Each value As Object In Values
                    adapter.SelectCommand.Parameters.Add(New SqliteParameter() With {.Value = value})
                Next
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    Public Function Scalar(ByVal SQL As String, ByVal ParamArray Values() As Object) As Object
        Return Query(SQL, Values).Rows(0)(0)
    End Function

    Public ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Answers every message box that opens while Action runs with the given button, and keeps
    ''' the texts in Messages.
    ''' </summary>
    Public Sub Answering(ByVal Answer As DialogResult, ByVal Action As Action)
        Messages.Clear()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If frm.Modal AndAlso frm.GetType().Name.Contains("MessageBox") Then
                                           ' Mono's message box keeps its text in a field of its own.
                                           Messages.Add(CStr(frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                                           frm.DialogResult = Answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            Action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    Public Function Find(Of T As Control)(ByVal Parent As Control, ByVal Name As String) As T
        Return CType(Parent.Controls.Find(Name, True).First(), T)
    End Function

    ''' <summary>
    ''' Runs Open, which shows a form of type T (as a dialog or not), then Check on that form once it
    ''' is shown, and closes it.
    ''' </summary>
    Public Sub WithForm(Of T As Form)(ByVal Open As Action, ByVal Check As Action(Of T))
        Dim done As Boolean = False
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim frm As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                                   If frm Is Nothing OrElse done Then Return
                                   done = True
                                   timer.Stop()
                                   Try
                                       Check(frm)
                                   Catch ex As Exception
                                       failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                   Finally
                                       DisposeNavigators(frm)
                                       frm.Close()
                                       frm.Dispose()
                                   End Try
                               End Sub
        timer.Start()
        Open()
        Dim until As Date = Now.AddSeconds(60)
        While Not done AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        timer.Dispose()
        If failure IsNot Nothing Then failure.Throw()
        Assert.True(done, GetType(T).Name & " did not open")
    End Sub

    ''' <summary>
    ''' A MyDataGridView keeps navigators outside its controls until it is painted, so the form does
    ''' not dispose them; Mono's tool strip text box then fails in its finalizer when the test domain
    ''' unloads, which ends the run. They are disposed here, while the display is there.
    ''' </summary>
    Private Sub DisposeNavigators(ByVal frm As Form)
        For Each grid In frm.Controls.Find("MyDataGridView1", True).OfType(Of galdelix.MyDataGridView)()
            grid.MyBindingNavigator1.Dispose()
            CType(GetType(galdelix.MyDataGridView).GetField("pn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(grid), Control).Dispose()
        Next
    End Sub

End Module
