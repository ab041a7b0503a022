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
End Module
