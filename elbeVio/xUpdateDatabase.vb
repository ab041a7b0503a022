Module xUpdateDatabase

    'TRUE if Database does not need to be updated
    Public Function IsUpdatedDatabase() As Boolean
        Dim bolResult As Boolean = False
        Dim strDBVER As String = ""
        Try
            Firebird.Database = App.DBPath
            Dim bolOpen As Boolean = Firebird.OpenSQLConnection("", False)
            If bolOpen = True Then
                strDBVER = Firebird.SelectSQL("SELECT ValueN FROM Settings WHERE NameN = 'eDataVersion'")
                Firebird.CloseSQLConnection()
                ' Cleared whenever Firebird opens, even if the version below turns out stale.
                Update_AccessDB = False
                ' Or does not short-circuit, so CDbl always runs; a non-numeric version throws and
                ' falls to the Access check. 441 also counts as current.
                bolOpen = (strDBVER = CStr(App.DataVersion) Or CDbl(strDBVER) = 441) '441 is old version of changes of 4.4.1
                If bolOpen = True Then
                    bolResult = True
                End If
            Else
                bolResult = IsUpdatedDatabaseAccess()
            End If
        Catch
            ' Any Firebird failure, including a failed conversion, is retried as Access.
            bolResult = IsUpdatedDatabaseAccess()
        End Try
        Return bolResult
    End Function

    Public Function IsUpdatedDatabaseAccess() As Boolean
        Dim bolResult As Boolean = False
        Dim strDBVER As String = ""
        'Try Microsoft Access
        Try
            ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & App.DBPath & "; Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            strDBVER = AuxiliaryFunction.SelectSQL_Access("SELECT ValueN FROM Settings WHERE NameN = 'eDataVersion'", ConnString)
            If strDBVER = CStr(App.DataVersion) Then
                bolResult = True
            End If
            ' Reached only if the query did not throw, whatever the version.
            Update_AccessDB = True
        Catch
            bolResult = False
        End Try
        Return bolResult
    End Function

    Public Sub mSubUpdateDB()
        Dim strTemp As String = ""
        Try
            strTemp = Firebird.SelectSQL("Select max(RSENDINGPICTURE) FROM RECIPE")
            ' An "ERROR" result or an exception both mean the column is missing.
            If (strTemp = "ERROR") Then
                mInsertFieldToDB()
            End If
        Catch
            mInsertFieldToDB()
        End Try
    End Sub

    Public Sub mInsertFieldToDB()
        Try
            AuxiliaryFunction.ExecuteSQL("ALTER TABLE RECIPE ADD RSENDINGPICTURE INTEGER", False)
            ' Rows that existed before the column get 1 instead of null.
            AuxiliaryFunction.ExecuteSQL("UPDATE Recipe SET RSENDINGPICTURE = 1", False)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Extended restore (FBackupLoad): copies the user tables of the backup database at mPath into
    ''' the open database, which keeps its own structure and the tables not listed (categories,
    ''' units, languages, Activation). A table with a key column (as in ixteNia's conversion) keeps
    ''' the rows the backup lacks and has the others replaced; a table without one is emptied first.
    ''' Tables the backup lacks are skipped. All of it is one transaction, so a failure leaves the
    ''' database as it was and reaches the caller.
    ''' </summary>
    Public Sub BackupRemoveDB(ByVal mPath As String)
        Dim mTables(,) As String = {{"DownloadedPacks", ""}, {"Settings", "NameN"}, {"SettingsExtended", "RNAME"}, {"UserFields", ""}, {"Www", "rID"}, _
                                    {"Recipe", ""}, {"Ingredients", ""}, {"Callendar", ""}, {"QuantityRecipe", "Caption"}, {"ShoppingList", ""}, _
                                    {"ShoppingListRows", ""}, {"Diningmenu", ""}, {"DiningMenuRows", ""}, {"Tags", ""}, {"TagsLink", ""}, _
                                    {"Nutrition", "rName"}, {"NutritionLink", "INGREDIENTS_CAPTION"}, {"Tips", "rID"}, _
                                    {"CategoriesLink", ""}, {"CategoriesMenuLink", ""}, {"UserQuery", ""}}
        Dim mTable As DataTable, mColumns As String, mValues As String
        Dim iTable As Integer, iField As Integer

        ' The second connection must point at mPath, so one left open elsewhere is closed first.
        If myConnection2.State = ConnectionState.Open Then myConnection2.Close()
        Firebird.OpenSQLConnection("", False)
        Firebird.OpenSQLConnection(mPath, True)
        Dim mTransaction As FirebirdSql.Data.FirebirdClient.FbTransaction = myConnection.BeginTransaction()
        Dim mCommand As New FirebirdSql.Data.FirebirdClient.FbCommand("", myConnection, mTransaction)
        Try
            FInfo.FProgress.Maximum = UBound(mTables, 1) + 1
            For iTable = 0 To UBound(mTables, 1)
                Call InfoRepainted(iTable + 1)
                If SelectSQL2("SELECT count(*) FROM " & mTables(iTable, 0)) <> "ERROR" Then
                    mTable = Firebird.SelectToDataTable("SELECT * FROM " & mTables(iTable, 0), mTables(iTable, 0))
                    mColumns = ""
                    mValues = ""
                    For iField = 0 To mTable.Columns.Count - 1
                        mColumns = mColumns & mTable.Columns(iField).ColumnName & ", "
                        mValues = mValues & "@p" & iField & ", "
                    Next
                    If mTables(iTable, 1) = "" Then
                        mCommand.CommandText = "DELETE FROM " & mTables(iTable, 0)
                        mCommand.Parameters.Clear()
                        mCommand.ExecuteNonQuery()
                    End If
                    For Each mRow As DataRow In mTable.Rows
                        If mTables(iTable, 1) <> "" Then
                            mCommand.CommandText = "DELETE FROM " & mTables(iTable, 0) & " WHERE " & mTables(iTable, 1) & " = @pKey"
                            mCommand.Parameters.Clear()
                            mCommand.Parameters.AddWithValue("@pKey", mRow(mTables(iTable, 1)))
                            mCommand.ExecuteNonQuery()
                        End If
                        mCommand.CommandText = "INSERT INTO " & mTables(iTable, 0) & " (" & RemoveLastSeparator(mColumns, ", ") & ") VALUES (" & RemoveLastSeparator(mValues, ", ") & ")"
                        mCommand.Parameters.Clear()
                        For iField = 0 To mTable.Columns.Count - 1
                            mCommand.Parameters.AddWithValue("@p" & iField, mRow(iField))
                        Next
                        mCommand.ExecuteNonQuery()
                    Next
                End If
            Next
            ' The Settings rows carry the backup's eDataVersion, but the structure stays the current
            ' one; an older number would make ixteNia convert the database again at the next start.
            mCommand.CommandText = "UPDATE Settings SET ValueN = @pKey WHERE NameN = 'eDataVersion'"
            mCommand.Parameters.Clear()
            mCommand.Parameters.AddWithValue("@pKey", CStr(App.DataVersion))
            mCommand.ExecuteNonQuery()
            mTransaction.Commit()
        Catch
            mTransaction.Rollback()
            Throw
        Finally
            myConnection2.Close()
        End Try
    End Sub
End Module
