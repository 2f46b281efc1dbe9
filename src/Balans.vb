' Rebuilds analysis tables from database queries and returns a status line for each step: running
' balances per Субсчет from monthly turnover, generated entries from the two closing-period
' queries, and copies of auto-added entries. Every method gets its ConnectionID from
' Core.INIT.MenuTagInfo("Каталог_АнализПроводки"). Each method deletes its own rows and then
' inserts new ones through a Core.MyAdapter, reporting either the adapter's CurrentError or the
' count returned by Update. РеформацияБаланса deletes rows of [АНАЛИЗ проводки] with
' idПроводкаParent <= -2, and СозданиеГруппыПроводок deletes rows with idПроводкаParent >= -1. On
' the early error exits, GoTo L0 skips the trailing vbCrLf.
Option Compare Text

Public Class Balans

    Public Function СозданиеСальдоПоСчетам() As String
        Try
            Dim st As Core.Menus = Core.INIT.MenuTagInfo("Каталог_АнализПроводки")
            ' The order by Год and Месяц matters because each row's opening values come from the
            ' previous row seen for the same Субсчет.
            Dim ds As DataSet = Core.INIT.GetDataset("SELECT * FROM [Обороты_ЗаМесяц_qry] Order BY Год, Месяц", CommandType.Text, st.ConnectionID)

            Dim tblObor As DataRowCollection
            If Not ds Is Nothing Then
                tblObor = ds.Tables(0).Rows
            Else
                СозданиеСальдоПоСчетам = Core.INIT.ErrorText
                GoTo L0
            End If
            ds.Dispose()

            ' The table is emptied first, so the Fill below loads no rows and every row written
            ' back is an insert.
            Core.INIT.ExecuteNonQuery(st.ConnectionID, "DELETE * FROM [АНАЛИЗ сальдо]", CommandType.Text)

            Dim myadp As New Core.MyAdapter
            myadp.GetDbDataAdapter("SELECT * FROM [АНАЛИЗ сальдо]", CommandType.Text, st.ConnectionID, False)
            Dim dsBal As New DataSet
            myadp.Fill(dsBal)
            Dim tblBal As DataTable = dsBal.Tables(0)

            ' Maps each Субсчет to the most recent row built for it, which is what the next month
            ' reads its opening values from.
            Dim htBal As New Hashtable
            Dim drBalNew As DataRow
            Dim drObor As DataRow
            Dim drBal As DataRow

            For i As Integer = 0 To tblObor.Count - 1
                drObor = tblObor(i)
                Dim strSub As String = drObor!Субсчет
                drBalNew = tblBal.NewRow

                ' The first month of a Субсчет opens at zero. Later months take the previous
                ' closing debit and credit.
                If Not htBal.ContainsKey(strSub) Then
                    drBalNew!вхДебет = 0
                    drBalNew!вхКредит = 0
                Else
                    drBal = htBal.Item(strSub)
                    drBalNew!вхДебет = Core.INIT.nz(drBal!исхДебет, 0)
                    drBalNew!вхКредит = Core.INIT.nz(drBal!исхКредит, 0)
                End If

                drBalNew!Год = CLng(drObor!Год)
                drBalNew!Месяц = CLng(drObor!Месяц)
                drBalNew!Субсчет = drObor!Субсчет
                drBalNew!_Дебет = CDbl(drObor!дбСумма)
                drBalNew!_Кредит = CDbl(drObor!крСумма)
                ' For example, вхДебет 100, вхКредит 0, _Дебет 30 and _Кредит 50 give 80, which is
                ' stored as исхДебет 80 and исхКредит 0. A result of -20 becomes исхКредит 20.
                ' Zero falls to the Else branch, so both values are 0.
                Dim исхСальдо As Double = CDbl(drBalNew!вхДебет) - CDbl(drBalNew!вхКредит) + CDbl(drBalNew!_Дебет) - CDbl(drBalNew!_Кредит)

                If исхСальдо > 0 Then
                    drBalNew!исхДебет = исхСальдо
                    drBalNew!исхКредит = 0
                Else
                    drBalNew!исхДебет = 0
                    drBalNew!исхКредит = -исхСальдо
                End If

                ' Replacing the entry lets the next month of this Субсчет chain from this row.
                If htBal.ContainsKey(strSub) Then
                    htBal.Item(strSub) = drBalNew
                Else
                    htBal.Add(strSub, drBalNew)
                End If

                tblBal.Rows.Add(drBalNew)
            Next
            Dim updatedCount As Integer = myadp.Update(dsBal)
            ' Adapter failures are read from CurrentError rather than caught as exceptions, so the
            ' result text depends on that property.
            If myadp.CurrentError <> "" Then
                СозданиеСальдоПоСчетам = "Создание сальдо по счетам. Ошибка: " & myadp.CurrentError
            Else
                СозданиеСальдоПоСчетам = "Создание сальдо по счетам: OK, создано: " & updatedCount
            End If
            myadp.Dispose()

        Catch ex As Exception
            СозданиеСальдоПоСчетам = "Создание сальдо по счетам. Ошибка: " & ex.ToString
        End Try
        СозданиеСальдоПоСчетам &= vbCrLf
' The early failure jump lands here, so that path returns ErrorText without a line break and
' without disposing an adapter.
L0:
        Return СозданиеСальдоПоСчетам
    End Function

    Public Function РеформацияБаланса() As String
        ' Declared outside both loops and starting at 0, Год carries over from the "90" rows into
        ' the "91" rows. If the "91" query starts in the same year, indexInYear keeps counting
        ' instead of restarting.
        Dim Год As Integer
        Try
            Dim st As Core.Menus = Core.INIT.MenuTagInfo("Каталог_АнализПроводки")
            Core.INIT.ExecuteNonQuery(st.ConnectionID, "DELETE * FROM [АНАЛИЗ проводки] WHERE ([idПроводкаParent]<=-2)", CommandType.Text)

            Dim myadp As New Core.MyAdapter
            ' TOP 1 loads at most one existing row, which stays unchanged, so Update writes only
            ' the rows added in the loop.
            myadp.GetDbDataAdapter("SELECT TOP 1 * FROM [АНАЛИЗ проводки]", CommandType.Text, st.ConnectionID, False)
            Dim ds As New DataSet
            myadp.Fill(ds)
            Dim tblNew As DataTable = ds.Tables(0)
            Dim Месяц As Integer
            Dim dateMessage As Date

            For Each it As String In New String() {"90", "91"}
                ' GetDataTable has already shown a message box when it returns Nothing. This adds
                ' ErrorText to the result before leaving.
                Dim tbl As DataTable = GetDataTable("SELECT * FROM [ПРОВОДКИ_ЗАКРЫТИЕ_ПЕРИОДА_" & it & "_qry] ORDER By [Год],[Месяц],[Этап]")
                If tbl Is Nothing Then
                    РеформацияБаланса = "Реформация баланса. Ошибка: " & Core.INIT.ErrorText
                    GoTo L0
                End If
                Dim Сумма As Double = 0

                Dim Этап As Integer = 1
                Dim indexInYear As Integer = 0

                For i As Integer = 0 To tbl.Rows.Count - 1
                Dim dr As DataRow = tbl.Rows(i)

                Сумма = dr!Сумма

                ' indexInYear restarts at 1 whenever the year changes and otherwise counts rows
                ' within that year, across both query sets.
                If Год <> dr!Год Then
                indexInYear = (1)
                Else
                indexInYear = indexInYear + 1
                End If

                Год = CInt(dr!Год)
                Месяц = CInt(dr!Месяц)
                dateMessage = DateSerial(Год, Месяц, 1)
                Dim dateSource As Date = dateMessage.AddMonths(1)
                ' The entry is dated shortly before the next month starts. indexInYear 1 subtracts
                ' 59 seconds, giving 23:59:01 on the last day of Месяц, and indexInYear 3 gives
                ' 23:59:03. Later rows in a year therefore get later times.
                dateSource = dateSource.AddSeconds(-(60 - indexInYear))

                Dim dr1 As DataRow = tblNew.NewRow
                ' -2 puts these rows in the range that the delete above removes on the next run.
                dr1!idПроводкаParent = -2
                dr1!idГруппа = 0
                dr1!idТипДок = 0
                dr1!Вкл = True
                dr1!Nдок = "0"
                dr1!Дата = dateSource
                dr1!Описание = dr!Описание.ToString
                dr1!idСтатусДокумента = 4
                ' A negative amount swaps the accounts. With Сумма -500, СчетДебет takes the
                ' source СчетКредит and Сумма becomes 500. A zero Сумма leaves both accounts and
                ' Сумма unset on the added row.
                If Сумма > 0 Then
                    dr1!СчетДебет = dr!СчетДебет.ToString
                    dr1!СчетКредит = dr!СчетКредит.ToString
                    dr1!Сумма = Сумма
                ElseIf Сумма < 0 Then
                    dr1!СчетДебет = dr!СчетКредит.ToString
                    dr1!СчетКредит = dr!СчетДебет.ToString
                    dr1!Сумма = -Сумма
                End If
                tblNew.Rows.Add(dr1)

                Next
            Next

            Dim updatedCount As Integer = myadp.Update(ds)
            If myadp.CurrentError <> "" Then
                РеформацияБаланса = "Реформация баланса. Ошибка: " & myadp.CurrentError
            Else
                РеформацияБаланса = "Реформация баланса: OK, создано: " & updatedCount
            End If
            myadp.Dispose()

        Catch ex As Exception
            РеформацияБаланса = vbCrLf & "Реформация баланса. Ошибка: " & ex.ToString
        End Try
        РеформацияБаланса &= vbCrLf
L0:
        Return РеформацияБаланса
    End Function

    Public Function СозданиеГруппыПроводок() As String
        Try
            Dim st As Core.Menus = Core.INIT.MenuTagInfo("Каталог_АнализПроводки")
            ' Only rows with idПроводкаParent >= -1 are removed, so rows written by
            ' РеформацияБаланса stay in place.
            Core.INIT.ExecuteNonQuery(st.ConnectionID, "DELETE * FROM [АНАЛИЗ проводки] WHERE ([idПроводкаParent]>=-1)", CommandType.Text)

            ' Rows are copied in Дата order, and the source's idПроводкаParent is kept as it is.
            Dim ds As DataSet = Core.INIT.GetDataset("SELECT * FROM [ПРОВОДКИ_АвтоДобавление_qry] ORDER By [Дата]", CommandType.Text, st.ConnectionID)
            Dim tblSource As DataTable
            If Not ds Is Nothing Then
                tblSource = ds.Tables(0)
            Else
                СозданиеГруппыПроводок = "Создание группы проводок. Ошибка: " & Core.INIT.ErrorText
                GoTo L0
            End If
            ds.Dispose()

            Dim myadp As New Core.MyAdapter
            myadp.GetDbDataAdapter("SELECT TOP 1 * FROM [АНАЛИЗ проводки]", CommandType.Text, st.ConnectionID, False)
            Dim dsNew As New DataSet
            myadp.Fill(dsNew)
            Dim tblNew As DataTable = dsNew.Tables(0)

            For i As Integer = 0 To tblSource.Rows.Count - 1
                Dim drSource As DataRow = tblSource.Rows(i)
                Dim drNew As DataRow = tblNew.NewRow
                drNew!idПроводкаParent = drSource!idПроводкаParent
                drNew!idГруппа = 0
                drNew!idТипДок = 0
                drNew!Вкл = drSource!Вкл
                drNew!Nдок = drSource!Nдок
                drNew!Дата = drSource!Дата
                drNew!СчетДебет = drSource!СчетДебет
                drNew!СчетКредит = drSource!СчетКредит
                drNew!Сумма = drSource!Сумма
                drNew!Описание = drSource!Описание
                ' Every copied row gets idГруппа and idТипДок 0 and idСтатусДокумента 4, the same
                ' fixed values РеформацияБаланса writes.
                drNew!idСтатусДокумента = 4
                tblNew.Rows.Add(drNew)

            Next

            Dim updatedCount As Integer = myadp.Update(dsNew)
            If myadp.CurrentError <> "" Then
                СозданиеГруппыПроводок = "Создание группы проводок. Ошибка: " & myadp.CurrentError
            Else
                СозданиеГруппыПроводок = "Создание группы проводок: OK, создано: " & updatedCount
            End If
            myadp.Dispose()

        Catch ex As Exception
            СозданиеГруппыПроводок = "Создание группы проводок. Ошибка: " & ex.ToString
        End Try
        СозданиеГруппыПроводок &= vbCrLf
L0:
        Return СозданиеГруппыПроводок
    End Function

    ''' <summary>
    ''' Returns the first table of the query result. On failure it shows a message box and returns
    ''' Nothing, and callers must check for that.
    ''' </summary>
    Public Function GetDataTable(ByVal SQL As String) As DataTable
        Try
            Dim st As Core.Menus = Core.INIT.MenuTagInfo("Каталог_АнализПроводки")
            Dim ds As DataSet = Core.INIT.GetDataset(SQL, CommandType.Text, st.ConnectionID)
            If Not ds Is Nothing Then
                GetDataTable = ds.Tables(0)
                ds.Dispose()
            Else
                MsgBox("Ошибка: " & Core.INIT.ErrorText)
                GetDataTable = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Balans.Итоги за период")
            GetDataTable = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Has no declared return type and only returns a fixed "OK" status line, without touching any
    ''' data.
    ''' </summary>
    Public Function РасчетБаланса()
        Dim st As Core.Menus = Core.INIT.MenuTagInfo("Каталог_АнализПроводки")
        Return "Расчет баланса: OK" & vbCrLf
    End Function

End Class
