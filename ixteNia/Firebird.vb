' Wraps Firebird access for the rest of the program behind module-level state: two shared
' connections, a DataSet whose tables are addressed by number, and a parallel array of data
' adapters with the same indices. Most helpers first call OpenSQLConnection, which opens the
' chosen connection only if it is closed, then run a command and mostly report failures as False,
' "ERROR" strings or message boxes. Tables are loaded with RetrieveTableRecords, edited in memory
' through AddDataRow, PutCellData and DeleteDataRow, and written back one row state at a time by
' UpdateTableRecords, which needs the adapter stored by the earlier load. DisposeDAL tears the
' shared objects down, so it has to come last.
Imports FirebirdSql.Data.FirebirdClient
Imports System.ComponentModel

Public Module Firebird
    ''' <summary>
    ''' Primary connection used by most helpers; CloseSQLConnection closes only this one.
    ''' </summary>
    Public myConnection As New FbConnection
    ''' <summary>
    ''' Second connection, opened by passing SecondDatabase = True and used by ExecuteSQLStmt2,
    ''' SelectSQL2 and SelectToDataTable.
    ''' </summary>
    Public myConnection2 As New FbConnection
    ''' <summary>
    ''' One adapter per DataSet table at the same index; RetrieveTableRecords grows it and
    ''' UpdateTableRecords builds its commands from it.
    ''' </summary>
    Public myDataAdapter() As FbDataAdapter
    Public myDataSet As New DataSet
    ''' <summary>
    ''' 1-based VB Collection of cell values that AddDataRow copies into a new row's columns in
    ''' order and then empties.
    ''' </summary>
    Public myCellCollection As New Collection
    ''' <summary>
    ''' Row last touched by AddDataRow or PutCellData.
    ''' </summary>
    Public myWorkRow As DataRow
    ''' <summary>
    ''' With Embedded, OpenSQLConnection and CreateDatabase skip DataSource and Port.
    ''' </summary>
    Public ServerType As FbServerType = FbServerType.Embedded
    Public Database As String = ""
    Public DataSource As String = ""
    Public Password As String = "masterkey"
    Public UserID As String = "SYSDBA"
    Public CharsetDB As String = "WIN1250"
    ''' <summary>
    ''' Set by OpenSQLConnection from a caught FbException and reset to 0 and empty at the start of
    ''' each of its calls.
    ''' </summary>
    Public DBErrorCode As Integer = 0
    Public DBErrorText As String = ""


#Region " API for accessing the selected database"

    ''' <summary>
    ''' Returns True when the selected connection is open afterwards. An already open connection is
    ''' returned as is, so changes to Database, ServerType or the credentials take effect only after
    ''' that connection has been closed. Only FbException is caught; its code and message go to
    ''' DBErrorCode, DBErrorText and the error log, and other exceptions reach the caller.
    ''' </summary>
    Public Function OpenSQLConnection(Optional ByVal DBPath As String = "", Optional ByVal SecondDatabase As Boolean = False) As Boolean
        Dim tempSQLconnection As New FbConnection
        Dim myConnStr As FbConnectionStringBuilder
        DBErrorCode = 0
        DBErrorText = ""
        Err.Clear()
        Try
            If SecondDatabase = True Then tempSQLconnection = myConnection2 Else tempSQLconnection = myConnection
            ' An empty DBPath falls back to the module's Database setting.
            If DBPath = "" Then DBPath = Database
            If tempSQLconnection.State = ConnectionState.Closed Then
                myConnStr = New FbConnectionStringBuilder
                If ServerType <> FbServerType.Embedded Then
                    myConnStr.DataSource = DataSource
                    myConnStr.Password = Password
                    myConnStr.UserID = UserID
                    myConnStr.Port = 3050
                End If
                ' With pooling off, Close ends the attachment instead of returning it to a pool.
                myConnStr.Pooling = False
                ' Backslashes become the platform separator, so Windows-style paths kept in
                ' Database also work where the separator is a forward slash.
                myConnStr.Database = DBPath.Replace("\"c, IO.Path.DirectorySeparatorChar)
                myConnStr.Charset = CharsetDB
                myConnStr.ConnectionLifeTime = 30
                myConnStr.ServerType = ServerType
                ' Credentials are set again outside the server branch, so embedded connections
                ' carry them too.
                myConnStr.Password = Password
                myConnStr.UserID = UserID
                myConnStr.Dialect = 3
                ' The invariant culture makes sorting and filtering in the DataSet tables
                ' independent of the user's regional settings.
                myDataSet.Locale = System.Globalization.CultureInfo.InvariantCulture
                tempSQLconnection.ConnectionString = myConnStr.ToString
                If Not (myConnStr Is Nothing) Then myConnStr = Nothing
                tempSQLconnection.Open()
                If tempSQLconnection.State = ConnectionState.Closed Then Return False Else Return True
            Else
                Return True
            End If
        Catch ex As FbException
            WriteErrorLog(ex.Message & vbCrLf & "(Firebird ErrorCode: " & ex.ErrorCode & ")" & vbCrLf & vbCrLf & ex.StackTrace)
            DBErrorCode = ex.ErrorCode
            DBErrorText = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the file named by Database with the same server settings as OpenSQLConnection but a
    ''' fixed WIN1250 charset, whatever CharsetDB holds. myConnStr is typed Object, so its property
    ''' assignments are late-bound. Any exception is shown to the user and yields False.
    ''' </summary>
    Public Function CreateDatabase() As Boolean
        Try
            Dim myConnStr As Object = New FbConnectionStringBuilder
            If ServerType <> FbServerType.Embedded Then
                myConnStr.DataSource = DataSource
                myConnStr.Password = Password
                myConnStr.UserID = UserID
                myConnStr.Port = 3050
            End If
            myConnStr.Pooling = False
            myConnStr.Database = Database.Replace("\"c, IO.Path.DirectorySeparatorChar)
            myConnStr.Charset = "WIN1250"
            myConnStr.ServerType = ServerType
            FbConnection.CreateDatabase(myConnStr.ToString)
            If Not (myConnStr Is Nothing) Then myConnStr = Nothing
            Return True
        Catch myError As Exception
            MessageBox.Show("An error has occured!" & vbCrLf & vbCrLf & myError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' myConnection2 stays open until something else closes it.
    ''' </summary>
    Public Sub CloseSQLConnection()
        If myConnection.State = ConnectionState.Open Then myConnection.Close()
    End Sub

    ''' <summary>
    ''' Disposes every stored adapter and the DataSet and drops the shared references. Afterwards
    ''' myDataSet, myConnection and myCellCollection are Nothing, so the other helpers fail until
    ''' they are recreated; myConnection2 is left as it is.
    ''' </summary>
    Public Sub DisposeDAL()
        Dim i As Int16
        If Not (myDataAdapter Is Nothing) Then
            For i = 0 To UBound(myDataAdapter)
                CType(myDataAdapter(i), Component).Dispose()
                myDataAdapter(i) = Nothing
            Next
            myDataAdapter = Nothing
        End If
        If Not (myDataSet Is Nothing) Then
            myDataSet.Dispose()
            myDataSet = Nothing
        End If
        If Not (myConnection Is Nothing) Then myConnection = Nothing
        myCellCollection = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' Runs a non-query on the second connection and returns "OK", or "ERROR " plus the message, a
    ''' line break and the statement. Err.Description holds the message of the exception just
    ''' caught, because entering a Catch block fills the Err object.
    ''' </summary>
    Public Function ExecuteSQLStmt2(ByVal sSQL As String, Optional ByVal Disconnect As Boolean = False) As String
        If OpenSQLConnection("", True) = True Then
            Dim myCommand As New FbCommand(sSQL, myConnection2)
            Try
                myCommand.ExecuteNonQuery()
                Return "OK"
            Catch ex As Exception
                Return "ERROR " & Err.Description & vbCrLf & sSQL
            Finally
                If Disconnect = True Then CloseSQLConnection()
                If Not (myCommand Is Nothing) Then
                    CType(myCommand, Component).Dispose()
                    myCommand = Nothing
                End If
            End Try
        Else
            Return "ERROR " & Err.Description & vbCrLf & sSQL
        End If
    End Function

    ''' <summary>
    ''' Same as ExecuteSQLStmt2 on the primary connection; callers test the "OK" or "ERROR " prefix
    ''' of the result.
    ''' </summary>
    Public Function ExecuteSQLStmt(ByVal sSQL As String, Optional ByVal Disconnect As Boolean = False) As String
        If OpenSQLConnection("") = True Then
            Dim myCommand As New FbCommand(sSQL, myConnection)
            Try
                myCommand.ExecuteNonQuery()
                Return "OK"
            Catch ex As Exception
                Return "ERROR " & Err.Description & vbCrLf & sSQL
            Finally
                If Disconnect = True Then CloseSQLConnection()
                If Not (myCommand Is Nothing) Then
                    CType(myCommand, Component).Dispose()
                    myCommand = Nothing
                End If
            End Try
        Else
            Return "ERROR " & Err.Description & vbCrLf & sSQL
        End If
    End Function

    ''' <summary>
    ''' myControl is late-bound, so any object whose Items collection has Clear and Add works. Col
    ''' is the zero-based column ordinal; each row's value is added as text in reader order,
    ''' replacing the previous items. Errors are logged, shown and turned into False.
    ''' </summary>
    Public Function StreamDataIntoControl(ByVal sSQL As String, ByVal Col As Int16, _
            ByVal myControl As Object, Optional ByVal Disconnect As Boolean = False) As Boolean
        ' *** Streams a single column of a recordset into a ListBox/ComboBox/MenuItem etc.
        If OpenSQLConnection("") = True Then
            Dim myCommand As New FbCommand(sSQL, myConnection)
            Dim myReader As FbDataReader
            Try
                myReader = myCommand.ExecuteReader()
                myControl.Items.Clear()
                While myReader.Read
                    myControl.Items.Add(myReader.Item(Col).ToString)
                End While
                If Not (myReader Is Nothing) Then
                    myReader.Close()
                    myReader = Nothing
                End If
                Return True
            Catch ex As Exception
                WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
                MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
                Return False
            Finally
                If Disconnect = True Then CloseSQLConnection()
                If Not (myCommand Is Nothing) Then
                    CType(myCommand, Component).Dispose()
                    myCommand = Nothing
                End If
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads a SELECT into myDataSet.Tables(TableIndex) and keeps its adapter at the same index for
    ''' UpdateTableRecords. New indices must come in order: with 2 tables, index 2 gives 3 &gt; 2,
    ''' so the adapter array becomes 0 to 2 and a third table is added, while index 4 would add just
    ''' one table and the lookup of table 4 then lands in the Catch.
    ''' </summary>
    Public Function RetrieveTableRecords(ByVal TableIndex As Byte, ByVal sSQL As String, _
        Optional ByVal myControl As Object = Nothing, Optional ByVal Disconnect As Boolean = False) As Boolean
        ' *** Retrieves records from SELECT and stores them in a local database (in memory)
        ' *** If myControl is Nothing the .DataSource of the datagrid is not set
        If OpenSQLConnection("") = True Then
            Try
                If TableIndex + 1 > myDataSet.Tables.Count Then
                    ReDim Preserve myDataAdapter(TableIndex)
                    myDataSet.Tables.Add()
                End If
                ' Existing rows are cleared so a reload replaces the table's contents instead of
                ' appending.
                myDataSet.Tables(TableIndex).Clear()
                ' Each call stores a new adapter, so later updates derive their commands from this
                ' SQL.
                myDataAdapter(TableIndex) = New FbDataAdapter(sSQL, myConnection)
                myDataAdapter(TableIndex).Fill(myDataSet.Tables(TableIndex))
                If Disconnect = True Then CloseSQLConnection()
                ' Late-bound, so any control with a DataSource property can be bound.
                If Not (myControl Is Nothing) Then myControl.DataSource = myDataSet.Tables(TableIndex)
                Return True
            Catch ex As Exception
                WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
                MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
                Return False
            End Try
        Else
            Return False
        End If
    End Function


#Region " Incremental change processing "

    ''' <summary>
    ''' Writes back only the rows in one state. GetChanges copies those rows into dt, the adapter
    ''' sends the copy with a command generated for that state, and the originals are then accepted
    ''' one by one. With no rows in that state GetChanges returns Nothing and Update raises an
    ''' error, which is logged and gives False.
    ''' </summary>
    Public Function UpdateTableRecords(ByVal TableIndex As Byte, ByVal State As DataRowState) As Boolean
        Dim mBuilder As New FbCommandBuilder(myDataAdapter(TableIndex))
        Dim dt As DataTable = myDataSet.Tables(TableIndex).GetChanges(State)
        Try
            Select Case State
                Case DataRowState.Added
                    myDataAdapter(TableIndex).InsertCommand = mBuilder.GetInsertCommand
                Case DataRowState.Deleted
                    myDataAdapter(TableIndex).DeleteCommand = mBuilder.GetDeleteCommand
                Case DataRowState.Modified
                    myDataAdapter(TableIndex).UpdateCommand = mBuilder.GetUpdateCommand
            End Select
            ' Update works on the copy, so the rows in myDataSet keep their state until the loop
            ' below.
            myDataAdapter(TableIndex).Update(dt)
            ' Only the rows sent are marked unchanged; the rows of the other states stay pending.
            For Each mRow As DataRow In myDataSet.Tables(TableIndex).Select("", "", CType(State, DataViewRowState))
                mRow.AcceptChanges()
            Next
            Return True
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            Return False
        Finally
            If Not (mBuilder Is Nothing) Then
                mBuilder.Dispose()
                mBuilder = Nothing
            End If
            If Not (dt Is Nothing) Then
                dt.Dispose()
                dt = Nothing
            End If
        End Try
    End Function


    ''' <summary>
    ''' Item n of myCellCollection goes to column n-1, so three items fill columns 0, 1 and 2 and
    ''' later columns keep their defaults. The collection is emptied only after every value is
    ''' assigned; if an assignment fails it keeps its items. The row joins the table as Added, ready
    ''' for UpdateTableRecords with DataRowState.Added.
    ''' </summary>
    Public Function AddDataRow(ByVal TableIndex As Byte) As Boolean
        Try
            Dim myTable As DataTable = myDataSet.Tables(TableIndex)
            myWorkRow = myTable.NewRow()
            Dim i As Int16
            For i = 0 To myCellCollection.Count - 1
                myWorkRow.Item(i) = myCellCollection(i + 1)
            Next
            myCellCollection.Clear()
            myTable.Rows.Add(myWorkRow)
            Return True
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Delete marks a loaded row as Deleted for UpdateTableRecords with DataRowState.Deleted; a row
    ''' that was only added is removed at once.
    ''' </summary>
    Public Function DeleteDataRow(ByVal TableIndex As Byte, ByVal Row As Int16) As Boolean
        Try
            myDataSet.Tables(TableIndex).Rows(Row).Delete()
            Return True
        Catch myError As Exception
            MessageBox.Show("An error has occured!" & vbCrLf & vbCrLf & myError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw cell value, which may be DBNull, or the string "error" after showing the
    ''' message.
    ''' </summary>
    Public Function GetCellData(ByVal TableIndex As Byte, ByVal Row As Int16, ByVal Col As Int16) As Object
        Try
            Return myDataSet.Tables(TableIndex).Rows(Row).Item(Col)
        Catch myError As Exception
            MessageBox.Show("An error has occured!" & vbCrLf & vbCrLf & myError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Changing a cell of an unchanged row marks it Modified, the state UpdateTableRecords with
    ''' DataRowState.Modified picks up.
    ''' </summary>
    Public Function PutCellData(ByVal TableIndex As Byte, ByVal Row As Int16, ByVal Col As Int16, ByVal NewData As Object) As Boolean
        Try
            myWorkRow = myDataSet.Tables(TableIndex).Rows(Row)
            myWorkRow.Item(Col) = NewData
            Return True
        Catch myError As Exception
            MessageBox.Show("An error has occured!" & vbCrLf & vbCrLf & myError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


#End Region


    Public Function ImportData(ByVal sSql As String, ByVal Filename As String, _
        Optional ByVal Delimiter As String = ";", Optional ByVal Disconnect As Boolean = False) As Boolean

        Dim vDaten As String()
        Dim i As Integer
        Dim sDatei As String
        Dim DBCmd As FbCommand
        Dim mReader As System.IO.StreamReader
        If IO.File.Exists(Filename) = True Then
            If OpenSQLConnection() = True Then
                mReader = New System.IO.StreamReader(Filename, EncodeWin)
                DBCmd = New FbCommand
                Try
                    DBCmd.Connection = myConnection
                    ' Peek returns -1 at end of file, so the loop runs once per remaining line.
                    While mReader.Peek <> -1
                        ' Tabs are turned into the delimiter and the line is then split on it, so a
                        ' delimiter inside a value splits it into two fields.
                        sDatei = ReplacedString(mReader.ReadLine, vbTab, Delimiter)
                        vDaten = Split(sDatei, Delimiter)
                        sDatei = ""
                        ' The same command serves every line, so the previous line's parameters
                        ' are removed first.
                        DBCmd.Parameters.Clear()
                        For i = 0 To UBound(vDaten)
                            sDatei = sDatei & "@p" & i & ","
                            If i = 1 Or i = 2 Or i = 4 Or i = 5 Then
                                DBCmd.Parameters.AddWithValue("@p" & i, vDaten(i))
                            ElseIf UCase(Trim(vDaten(i))) = "NULL" Then
                                DBCmd.Parameters.AddWithValue("@p" & i, DBNull.Value)
                            Else
                                DBCmd.Parameters.AddWithValue("@p" & i, Trim(vDaten(i)))
                            End If
                        Next
                        ' Drops the trailing comma after the last placeholder.
                        sDatei = Microsoft.VisualBasic.Left(sDatei, Len(sDatei) - 1)
                        sDatei = " VALUES (" & sDatei & ")"
                        DBCmd.CommandText = sSql & sDatei
                        DBCmd.ExecuteNonQuery()
                    End While
                    Return True
                Catch myError As Exception
                    MessageBox.Show("An error has occured!" & vbCrLf & vbCrLf & myError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Finally
                    If Disconnect = True Then CloseSQLConnection()
                    If Not (DBCmd Is Nothing) Then
                        DBCmd.Dispose()
                        DBCmd = Nothing
                    End If
                    If Not (mReader Is Nothing) Then
                        mReader.Close()
                        mReader.Dispose()
                        mReader = Nothing
                    End If
                End Try
            Else
                Return False
            End If
        Else
            MessageBox.Show("File does not exist!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as trimmed text passed through ReplacedString with
    ''' "¯" and "'", an empty string when no row comes back, and "ERROR" when opening or reading
    ''' fails.
    ''' </summary>
    Public Function SelectSQL(ByVal mSQLText As String) As String
        Dim tempConnection As New FbConnection
        Dim myCommand As FbCommand
        Dim myReader As FbDataReader
        If OpenSQLConnection("") = True Then
            myCommand = New FbCommand(mSQLText, myConnection)
            Try
                myReader = myCommand.ExecuteReader
                If myReader.Read Then
                    SelectSQL = ReplacedString(Trim(myReader(0).ToString), "¯", "'")
                Else
                    SelectSQL = ""
                End If
                If Not (myReader Is Nothing) Then
                    myReader.Close()
                    myReader = Nothing
                End If
            Catch ex As Exception
                SelectSQL = "ERROR"
                Err.Clear()
            Finally
                ' FBDispoze ignores any error raised by Dispose.
                FBDispoze(myCommand)
            End Try
        Else
            Return "ERROR"
        End If
    End Function

    ''' <summary>
    ''' Disposes any object through a late-bound call and ignores failures; clearing FBObj affects
    ''' only the ByVal copy, not the caller's variable.
    ''' </summary>
    Sub FBDispoze(ByVal FBObj As Object)
        Try
            If FBObj IsNot Nothing Then
                FBObj.Dispose()
                FBObj = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as SelectSQL, but the query runs on myConnection2.
    ''' </summary>
    Public Function SelectSQL2(ByVal mSQLText As String) As String
        Dim myConnection As New FbConnection
        Dim myCommand As FbCommand
        Dim myReader As FbDataReader
        If OpenSQLConnection("", True) = True Then
            myCommand = New FbCommand(mSQLText, myConnection2)
            Try
                myReader = myCommand.ExecuteReader
                If myReader.Read Then
                    SelectSQL2 = ReplacedString(Trim(myReader(0).ToString), "¯", "'")
                Else
                    SelectSQL2 = ""
                End If
                If Not (myReader Is Nothing) Then
                    myReader.Close()
                    myReader = Nothing
                End If
            Catch ex As Exception
                SelectSQL2 = "ERROR"
                Err.Clear()
            Finally
                If Not (myCommand Is Nothing) Then
                    myCommand.Dispose()
                    myCommand = Nothing
                End If
            End Try
        Else
            Return "ERROR"
        End If
    End Function

    ''' <summary>
    ''' Collects the first column of every row in order. The array starts with one empty element, so
    ''' no rows gives a single empty string; on failure element 0 becomes "ERROR" while any later
    ''' rows already read stay behind it.
    ''' </summary>
    Public Function SelectSQLArray(ByVal mSQLText As String) As String()
        Dim mszMem(0) As String, i As Integer
        mszMem(0) = ""
        If OpenSQLConnection("") = True Then
            Dim myCommand As New FbCommand(mSQLText, myConnection)
            Try
                Dim myReader As FbDataReader
                myReader = myCommand.ExecuteReader
                i = 0
                While myReader.Read
                    ' Grows the array by one element per row, so n rows end as indices 0 to n-1.
                    ReDim Preserve mszMem(i)
                    mszMem(i) = ReplacedString(Trim(myReader(0).ToString), "¯", "'")
                    i = i + 1
                End While
                If Not (myReader Is Nothing) Then
                    myReader.Close()
                    myReader = Nothing
                End If
            Catch ex As Exception
                mszMem(0) = "ERROR"
            Finally
                If Not (myCommand Is Nothing) Then
                    myCommand.Dispose()
                    myCommand = Nothing
                End If
            End Try
        Else
            mszMem(0) = "ERROR"
        End If
        Return mszMem
    End Function

    ''' <summary>
    ''' Returns a grid indexed (column, row). The text before " FROM " minus its first 7 characters
    ''' is split on commas, so "SELECT a,b FROM t" yields "a,b". ReDim Preserve may resize only the
    ''' last dimension, which is why rows are the second index; 3 rows of 2 columns end as mszMem(1,
    ''' 2). On a failed read the result is a 1 by 1 array whose only element is Nothing.
    ''' </summary>
    Public Function SelectSQLArrayExpanded(ByVal mSQLSelect As String) As String(,)
        Dim i As Integer
        Dim mSze As String
        Dim mszAttributes() As String
        Dim mszMem(0, 0) As String
        i = InStr(UCase(mSQLSelect), " FROM ")
        mSze = Left(mSQLSelect, i - 1)
        mSze = Microsoft.VisualBasic.Right(mSze, Len(mSze) - 7)
        mszAttributes = Split(mSze, ",")
        i = UBound(mszAttributes)
        If OpenSQLConnection() = True Then
            Dim myCommand As FbCommand
            Dim myReader As FbDataReader
            If Microsoft.VisualBasic.Right(mSQLSelect, 1) <> ";" Then mSQLSelect = mSQLSelect & ";"
            myCommand = New FbCommand(mSQLSelect, myConnection)
            Dim j As Long, p As Integer
            Try
                myReader = myCommand.ExecuteReader
                ' With no rows the array stays FieldCount by 1 with unset elements.
                ReDim mszMem(myReader.FieldCount - 1, 0)
                j = -1
                While myReader.Read
                    j = j + 1
                    ReDim Preserve mszMem(myReader.FieldCount - 1, j)
                    For p = 0 To myReader.FieldCount - 1
                        mszMem(p, j) = ReplacedString(Trim(myReader.Item(p).ToString), "¯", "'")
                    Next p
                End While
                If Not (myReader Is Nothing) Then
                    myReader.Close()
                    myReader = Nothing
                End If
                Return mszMem
            Catch ex As Exception
                ReDim mszMem(0, 0)
            Finally
                If Not (myCommand Is Nothing) Then
                    myCommand.Dispose()
                    myCommand = Nothing
                End If
            End Try
        End If
        Return mszMem
    End Function

    ''' <summary>
    ''' Fills a new named table from myConnection2 without calling OpenSQLConnection; the adapter's
    ''' Fill opens a closed connection itself and closes it again. Errors are not caught here and
    ''' reach the caller. The returned table belongs to a new local DataSet, not to myDataSet.
    ''' </summary>
    Public Function SelectToDataTable(ByVal mSQL As String, ByVal mTable As String) As DataTable
        Dim MyDataGrid As New FirebirdSql.Data.FirebirdClient.FbDataAdapter
        Dim SqlDataSet As New DataSet
        Dim SqlDataTable As New DataTable
        MyDataGrid.SelectCommand = New FirebirdSql.Data.FirebirdClient.FbCommand(mSQL, myConnection2)
        SqlDataTable.TableName = mTable

        SqlDataSet.Tables.Add(SqlDataTable)

        MyDataGrid.Fill(SqlDataTable)

        Return SqlDataTable
    End Function

End Module
