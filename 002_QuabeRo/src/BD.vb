Imports System.Configuration
Imports MySql.Data.MySqlClient

Namespace Global.BCGbd
    ''' <summary>
    ''' The data layer both parts call: plain SQL against the MySQL/MariaDB server named by the
    ''' connection string "BCGbd" of the program's settings file (TorriVo.exe.config).
    ''' A failed statement is counted in erroresCount and reported on the trace; a query that
    ''' fails returns an empty table, a statement that fails returns -1.
    ''' </summary>
    Public Class BD
        Public Shared erroresCount As Integer = 0
        Public Shared LastError As String = ""

        Public Shared Function getConnecionString() As String
            Dim cs = ConfigurationManager.ConnectionStrings("BCGbd")
            If cs Is Nothing Then Return "Server=localhost;Database=torrivo;Uid=torrivo;Pwd=torrivo;SslMode=Disabled;Allow User Variables=True;Convert Zero Datetime=True"
            Return cs.ConnectionString
        End Function

        Private Shared Sub Fail(sql As String, ex As Exception)
            erroresCount += 1
            LastError = ex.Message
            Trace.WriteLine("BD error: " & ex.Message & " in: " & sql)
        End Sub

        Public Shared Function queryDataSet(sql As String) As DataSet
            Dim ds As New DataSet()
            Try
                Using cn As New MySqlConnection(getConnecionString()), da As New MySqlDataAdapter(sql, cn)
                    da.Fill(ds)
                End Using
            Catch ex As Exception
                Fail(sql, ex)
            End Try
            If ds.Tables.Count = 0 Then ds.Tables.Add(New DataTable())
            Return ds
        End Function

        Public Shared Function queryDataTable(sql As String) As DataTable
            Dim ds = queryDataSet(sql)
            Dim dt = ds.Tables(0)
            ds.Tables.Remove(dt)
            Return dt
        End Function

        Public Shared Function QueryView(sql As String) As DataTable
            Return queryDataTable(sql)
        End Function

        Public Shared Function ExecuteQuerytAlter(sql As String) As Integer
            Try
                Using cn As New MySqlConnection(getConnecionString()), cmd As New MySqlCommand(sql, cn)
                    cn.Open()
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Fail(sql, ex)
                Return -1
            End Try
        End Function

        Public Shared Function QueryUpdate(sql As String) As Integer
            Return ExecuteQuerytAlter(sql)
        End Function

        Public Shared Function QueryInsert(sql As String) As Integer
            Return ExecuteQuerytAlter(sql)
        End Function

        Public Shared Function QueryDelete(sql As String) As Integer
            Return ExecuteQuerytAlter(sql)
        End Function

        ''' <summary>Writes the added, changed and deleted rows of dt back to table, by its primary key.</summary>
        Public Shared Function UpdateDataTable(dt As DataTable, table As String, Optional batch As Integer = 1) As Boolean
            Try
                Using cn As New MySqlConnection(getConnecionString()), da As New MySqlDataAdapter("SELECT * FROM " & table, cn), cb As New MySqlCommandBuilder(da)
                    da.UpdateBatchSize = batch
                    da.Update(dt)
                End Using
                Return True
            Catch ex As Exception
                Fail("UPDATE " & table, ex)
                Return False
            End Try
        End Function

        Public Shared Function BatchUpdate_VVSR(dt As DataTable) As Boolean
            Return UpdateDataTable(dt, "VVSR", 100)
        End Function
    End Class
End Namespace
