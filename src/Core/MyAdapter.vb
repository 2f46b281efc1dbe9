Imports System.Data.Common
Imports System.Data.OleDb

Namespace Core

    ''' <summary>
    ''' A data adapter over one of the registry's connections that reports its failures through
    ''' CurrentError instead of throwing.
    ''' </summary>
    Public Class MyAdapter
        Implements IDisposable

        ''' <summary>
        ''' Reset only at the start of GetDbDataAdapter. Errors from Fill and Update stay set until
        ''' the next GetDbDataAdapter call.
        ''' </summary>
        Public CurrentError As String = ""
        Private Adapter As OleDbDataAdapter
        Private Connection As OleDbConnection

        Public Function GetDbDataAdapter(ByVal SQL As String, ByVal CommandType1 As CommandType, ByVal ConnectionID As Integer, ByVal IsReadOnly As Boolean) As DbDataAdapter
            Try
                CurrentError = ""
                ' The connection is not opened here; FillSchema opens and closes it by itself.
                Connection = INIT.GetConnection(ConnectionID)
                Dim command As New OleDbCommand(SQL, Connection)
                command.CommandType = CommandType1
                Adapter = New OleDbDataAdapter(command)
                ' A query that cannot run gives no adapter, only its reason.
                Adapter.FillSchema(New DataTable, SchemaType.Source)
                Return Adapter
            Catch ex As Exception
                CurrentError = ex.Message
                Adapter = Nothing
                Return Nothing
            End Try
        End Function

        Public Function Fill(ByVal ds As DataSet) As Integer
            ' Without an adapter, for example after a failed GetDbDataAdapter, nothing is read and
            ' CurrentError already holds the reason.
            If Adapter Is Nothing Then Return 0
            Try
                Return Adapter.Fill(ds)
            Catch ex As Exception
                CurrentError = ex.Message
                Log.Debug("MyAdapter.Fill: " & Adapter.SelectCommand.CommandText & ": " & ex.Message, 1)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Writes the changed rows of the first table back to the source table; returns how many
        ''' were written.
        ''' </summary>
        Public Function Update(ByVal ds As DataSet) As Integer
            If Adapter Is Nothing Then Return 0
            Try
                Dim builder As New OleDbCommandBuilder(Adapter)
                ' OverwriteChanges builds update and delete commands that match rows by key
                ' columns only, so changes others made since the read are overwritten.
                builder.ConflictOption = ConflictOption.OverwriteChanges
                Connection.Open()
                Adapter.InsertCommand = builder.GetInsertCommand()
                Dim table As DataTable = ds.Tables(0)
                ' The update and delete commands are built only when such rows exist, because the
                ' command builder throws for them on a query without key information. This lets
                ' inserts work on tables without a key.
                If table.GetChanges(DataRowState.Modified Or DataRowState.Deleted) IsNot Nothing Then
                    Adapter.UpdateCommand = builder.GetUpdateCommand()
                    Adapter.DeleteCommand = builder.GetDeleteCommand()
                End If
                ' A failing row gets a RowError instead of stopping the whole update. Only the
                ' first such error is copied to CurrentError, and count covers only the rows that
                ' were written.
                Adapter.ContinueUpdateOnError = True
                Dim count As Integer = Adapter.Update(table)
                For Each row As DataRow In table.Rows
                    If row.HasErrors Then CurrentError = row.RowError : Exit For
                Next
                Return count
            Catch ex As Exception
                CurrentError = ex.Message
                Return 0
            Finally
                ' Runs on success and on failure, so the connection opened above is always closed.
                Connection.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Releases both objects; either may be Nothing if GetDbDataAdapter was never called or
            ' failed early.
            If Adapter IsNot Nothing Then Adapter.Dispose()
            If Connection IsNot Nothing Then Connection.Dispose()
        End Sub

    End Class

End Namespace
