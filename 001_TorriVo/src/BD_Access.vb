Imports System.Data.OleDb
Imports System.IO
''' <summary>
''' Every public call replaces the one shared Cnx with a new connection, so only one call at a time
''' can use this module.
''' </summary>
Class BD_ACCESS
     Private Shared s, Name, bd, Line As String
    Private Shared Cnx As OleDbConnection
    Private Shared delete As Boolean = False

#Region "Connection Database"

    ''' <summary>
    ''' Inicia la conexion a la base de datos [Protegida]
    ''' </summary>
    ''' <param name="db"></param>
    ''' <remarks></remarks>
    Private Shared Sub Connect(Optional ByVal db As String = "FileNotFound.mdb")

        ' Jet 4.0 reads .mdb files. When no file is given, the default name from the optional
        ' parameter is used.
        s = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db
        Cnx = New OleDbConnection(s)
        ' A failed open only shows a message box and does not throw, so the next command runs on a
        ' closed connection and throws there.
        Open()
    End Sub
    ''' <summary>
    ''' Inicia la comicacion con la base de datos [Protegida]
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub Open()
        Try
            Cnx.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Trae la cadena de conexion a la base de datos [Protegida]
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetConexion() As OleDbConnection
        Return Cnx
    End Function
    ''' <summary>
    ''' Cierrar la conexcion a la BD
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub Close()
        Try
            Cnx.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox(ex.ToString)
        End Try

        ' Dispose still runs when Close raised an error.
        Cnx.Dispose()
    End Sub
#End Region '"Connection Database"

#Region "Execute Query"

    '''<summary>
    '''Devuelve un dataset de acuerdo a un query enviado como parametro y la BD enviada [Visible]
    ''' </summary>
    ''' <param name="Cadena">Query</param>
    ''' <param name="db">Base de datos a ejecutar</param>
    ''' <returns>DataSet</returns>
    ''' <remarks></remarks>
    Public Shared Function queryDataSet(ByVal Cadena As String, ByVal db As String) As DataSet
        Dim dataSet As New DataSet()
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If
        Try
            dataSet = ExecuteQueryDataSet(Cadena)
        Finally
            Close()
        End Try
        Return dataSet
    End Function
    '''<summary>
    '''Devuelve un datatable de acuerdo a un query enviado como parametro y la BD enviada [Visible]
    ''' </summary>
    ''' <param name="Cadena">Query</param>
    ''' <param name="db">Base de datos a ejecutar</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Shared Function queryDataTable(ByVal Cadena As String, ByVal db As String) As DataTable
        Dim dataTable As New DataTable()
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If
        dataTable = ExecuteQueryDataTable(Cadena)
        Close()
        Return dataTable
    End Function
    '''<summary>
    '''Ejecuta un query select y devuelve un Dataset (tabla) [Protegida]
    ''' </summary>
    ''' <param name="strRealizarConsult">Query</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Private Shared Function ExecuteQueryDataTable(ByVal strRealizarConsult As String) As DataTable
        Try
            Dim dataSet As New DataSet()
            Dim Comando As OleDbCommand
            Comando = New OleDbCommand(strRealizarConsult, Cnx)
            Dim dataAdapter As OleDbDataAdapter
            dataAdapter = New OleDbDataAdapter(Comando)
            ' On any error this returns an empty table with no columns, after a message box.
            ' Callers cannot tell a failure from a query that returned no rows.
            dataAdapter.Fill(dataSet, "NuevaTabla")
            Comando.Dispose()
            Close()

            ' The filled table is named "NuevaTabla". Tables(0) returns that same table, because
            ' the DataSet started empty.
            Return dataSet.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataTable()
        End Try
    End Function

    '''<summary>
    '''Ejecuta un query select y devuelve un DataSet [Protegida]
    ''' </summary>
    ''' <param name="strRealizarConsult">Query</param>
    ''' <returns>Dataset</returns>
    ''' <remarks></remarks>
    Private Shared Function ExecuteQueryDataSet(ByVal strRealizarConsult As String) As DataSet
        Dim dataSet As New DataSet()
        Dim Comando As OleDbCommand
        Comando = New OleDbCommand(strRealizarConsult, Cnx)
        Dim dataAdapter As OleDbDataAdapter
        dataAdapter = New OleDbDataAdapter(Comando)
        dataAdapter.Fill(dataSet)
        Comando.Dispose()
        Return dataSet
    End Function
    '''<summary>
    '''Ejecuta un select a la data base (Oledb) y devuelve un 2 datatables que se deben mandar (Dataset)
    ''' </summary>
    ''' <param name="dts">DataSet (Ref)</param>
    ''' <param name="strRealizarConsult">Query</param>
    ''' <param name="db">BD a Ejecutar</param>
    ''' <remarks></remarks>
    Private Shared Sub ExecuteQueryDataSet2(ByRef dts As DataSet, ByVal strRealizarConsult As String, ByVal db As String)
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If
        Dim Comando As OleDbCommand
        Comando = New OleDbCommand(strRealizarConsult, Cnx)
        Dim dataAdapter As OleDbDataAdapter
        dataAdapter = New OleDbDataAdapter(Comando)
        ' This fills the DataSet the caller passes in. The caller's existing tables stay, and new
        ' result tables are added next to them.
        Try
            dataAdapter.Fill(dts)
        Finally
            Comando.Dispose()
            Close()
        End Try
    End Sub
    '''<summary>
    '''Ejecuta un query insert, delete, update a la DB indicada. Retorna 1 OK 0 Error
    ''' </summary>
    ''' <param name="strrealizarConsult">Query</param>
    ''' <param name="db">Base de datos a ejecutar</param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Shared Function ExecuteQuerytAlter(ByVal strrealizarConsult As String, ByVal db As String) As Integer
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If
        Dim command As OleDbCommand
        command = New OleDbCommand(strrealizarConsult, Cnx)
        Dim result As Integer
        Try
            ' The result is 1 whenever no exception occurs. An UPDATE or DELETE that matches no
            ' rows still returns 1.
            command.ExecuteNonQuery()
            result = 1
        Catch ex As Exception
            MsgBox(ex.Message)
            result = 0
        End Try
        command.Dispose()
        Close()
        Return result
    End Function
    ''' <summary>
    '''Ejecuta un query insert, delete, update a la DB indicada. Retorna 1 OK 0 Error
    ''' </summary>
    ''' <param name="strrealizarConsult">Query</param>
    ''' <param name="db">Base de datos a ejecutar</param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Shared Function ConsultWithOutAlerts(ByVal strrealizarConsult As String, Optional ByVal db As String = "") As Integer
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If
        Dim command As OleDbCommand
        command = New OleDbCommand(strrealizarConsult, Cnx)
        Dim result As Integer
        Try
            command.ExecuteNonQuery()
            result = 1
        Catch
            result = 0
        End Try
        command.Dispose()
        Close()
        Return result
    End Function
#End Region 'Execute Query

#Region "S"
    ''' <summary>
    ''' Inserta un registro a la DB- Metodo publico
    ''' </summary>
    ''' <param name="Query"></param>
    ''' <param name="db">Base de datos a ejeductar</param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks> 
    Public Shared Function QueryInsert(ByVal Query As String, Optional ByVal db As String = "") As Integer
        ' Line is module-level, so it keeps the text of the last statement sent through these
        ' wrappers.
        Line = Query
        Return ExecuteQuerytAlter(Line, db)
    End Function
    ''' <summary>
    ''' Hace un update a la DB- Metodo Publico.
    ''' </summary>
    ''' <param name="query"></param>
    ''' <param name="db"></param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Shared Function QueryUpdate(ByVal query As String, Optional ByVal db As String = "") As Integer
        Line = query
        Return ExecuteQuerytAlter(Line, db)
    End Function
    ''' <summary>
    ''' Hace un delete a la DB - Metodo Publico
    ''' </summary>
    ''' <param name="query"></param>
    ''' <param name="db"></param>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Shared Function QueryDelete(ByVal query As String, Optional ByVal db As String = "") As Integer
        delete = True
        Line = query
        Return ExecuteQuerytAlter(Line, db)
    End Function
    ''' <summary>
    ''' Hace un select a la DB y devuelve un datatable - Metodo Publico.
    ''' </summary>
    ''' <param name="query"></param>
    ''' <param name="db"></param>
    ''' <returns>Datatable</returns>
    ''' <remarks></remarks>
    Public Shared Function QueryView(ByVal query As String, Optional ByVal db As String = "") As DataTable
        Return queryDataTable(query, db)
    End Function
    ''' <summary>
    ''' Hace un select a la DB y devuelve un dataset - Metodo Publico.
    ''' </summary>
    ''' <param name="query"></param>
    ''' <param name="db"></param>
    ''' <returns>Dataset</returns>
    ''' <remarks></remarks>
    Public Shared Function QueryViewDataSet(ByVal query As String, Optional ByVal db As String = "") As DataSet
        Return queryDataSet(query, db)
    End Function
    ''' <summary>
    ''' Hace un select a la DB para rellenar un dataset (2 datatables)
    ''' </summary>
    ''' <param name="dts">Dataset</param>
    ''' <param name="query"></param>
    ''' <param name="db"></param>
    ''' <remarks></remarks>
    Public Shared Sub QueryDataSet2(ByRef dts As DataSet, ByVal query As String, Optional ByVal db As String = "")
        ExecuteQueryDataSet2(dts, query, db)
    End Sub
    ''' <summary>
    ''' Ejecuta un procedimiento almacenado - Metodo Publico.
    ''' </summary>
    ''' <param name="query">Nombre del procedimiento almacenado</param>
    ''' <param name="db"></param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Shared Function QueryProcedure(ByVal query As String, Optional ByVal db As String = "") As DataTable
        ' The name is sent as plain command text, the same way as any other query.
        Line = query
        Return queryDataTable(Line, db)
    End Function
#End Region
#Region "Utilities"
    ''' <summary>
    ''' Compacta la DB
    ''' </summary>
    ''' <param name="Path">Ruta de la BD</param>
    ''' <param name="DatabaseName">Nombre de la Base de Datos</param>
    ''' <remarks></remarks>
    Public Shared Sub CompactBD(ByVal Path As String, ByVal DatabaseName As String)
        Dim DBEngine As dao.DBEngine
        Dim OriginalName, FileTemp As String
        Dim oFile As FileInfo
        ' The extension is dropped here and added back to both the temporary name and the output
        ' name.
        OriginalName = System.IO.Path.GetFileNameWithoutExtension(DatabaseName)
        Try
            ' Path is joined directly with the file name, so it must end with a directory
            ' separator. The temporary name is the trimmed base name, then 14 digits of month,
            ' day, year, hour, minute and second, then the original extension.
            FileTemp = Trim(OriginalName) & Format(Now, "MMddyyyyHHmmss") & System.IO.Path.GetExtension(DatabaseName)
            ' The file is renamed first so the compacted copy can be written under the original
            ' name. DAO CompactDatabase will not overwrite an existing destination.
            Rename(Path & DatabaseName, Path & FileTemp)
            DBEngine = New dao.DBEngine()
            DBEngine.CompactDatabase(Path & FileTemp, Path & OriginalName & System.IO.Path.GetExtension(DatabaseName))
            ' The renamed file is deleted only after compaction succeeds. On failure it is renamed
            ' back when the original name is still free.
            oFile = New FileInfo(Path & FileTemp)
            oFile.Delete()
            MsgBox("Database has been sucessfuly compacted...")
        Catch ex As Exception
            If FileTemp <> "" AndAlso File.Exists(Path & FileTemp) AndAlso Not File.Exists(Path & DatabaseName) Then
                Rename(Path & FileTemp, Path & DatabaseName)
            End If
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

End Class
