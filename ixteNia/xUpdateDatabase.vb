' Checks at startup whether the user's Firebird database has the version the program expects and,
' if not, converts an older database into a fresh copy of the bundled template. CheckDatabase
' picks the path, and mUpdateDatabaseRun starts the conversion on a worker thread through
' MojeTrida. On that thread mUpdateDatabase makes backups, reads the old version with
' mUpdateVersionDatabase, swaps in the template and calls UpdateDB to copy the rows across. The
' worker reports progress only by writing ProcesStatusUpdate fields. The module flag
' Update_AccessDB, set by the IsUpdated checks, decides whether the old version is read through
' Jet/OLE DB or through Firebird.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Threading
Imports System.ComponentModel
Imports System.IO
Module xUpdateDatabase


#Region "  Kontrola a spuštění konverze "

    ''' <summary>
    ''' Decides what happens at startup and records the outcome in App.RunUpdateState: 0 means no
    ''' conversion, 1 means a conversion thread was started, 2 means the template was installed and
    ''' the program exits, 3 means no database was found and the program exits.
    ''' </summary>
    Public Sub CheckDatabase()
        '
        'Vlastní databáze se nachází jinde v profilu a obsahuje připojení
        'z cloudu a neobsahuje tabulky,
        'proto načteme tabulky z lokální databáze
        PripojeniTabulky()
        ' Reset first so every branch below starts from "no conversion" and only overwrites it
        ' when it does something else.
        App.RunUpdateState = 0

        ' An existing database is converted only when IsUpdatedDatabase rejects its stored
        ' version; otherwise it is opened normally.
        If File.Exists(App.DBPath) Then
            '
            'Spouštíme první kontrolu, zda databáze má požadovanou verzi databáze
            If Not IsUpdatedDatabase() Then
                App.RunUpdateState = 1
                mUpdateDatabaseRun()
            Else
                'Prohlašujeme, že konverze neproběhla.
                App.RunUpdateState = 0
                ' The connection must be open before mBackupRestorePrepare runs, because that step
                ' follows on directly from here.
                OpenSQLConnection("", False)
                '
                mBackupRestorePrepare()
            End If
        Else
            ' No database in the profile yet, but a data.dnk file from an older install sits in
            ' the program folder, so it is converted; mUpdateDatabase later copies it into
            ' App.DBPath itself.
            If File.Exists(App.Path & "\data.dnk") Then
                App.RunUpdateState = 1
                mUpdateDatabaseRun()

            ElseIf File.Exists(App.Path & "\data.int") Then
                ' A clean install has only the data.int template, which is copied into place as
                ' the new database, after which the program quits with state 2.
                File.Copy(App.Path & "\data.int", App.DBPath)
                SetPermition()
                App.RunUpdateState = 2
                Application.Exit()

            Else
                ' With no database and neither source file, the program cannot continue, so it
                ' reports the error and exits with state 3.
                MsgBox(Lng("ERR00025") & "!" & vbCrLf & _
                       Lng("ERR00028") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
                App.RunUpdateState = 3
                Application.Exit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread: it shows the advertising and banner, sets the caption, then hands the
    ''' actual conversion to a background thread so the form stays responsive.
    ''' </summary>
    Public Sub mUpdateDatabaseRun()
        StartShowReklam()

        'Popisek ekremm na Formulář Main
        FMain.FCaption.Text = Lng("DAT00040")
        '
        'Zobrazení vodorovného banneru
        RefreshBanner()
        '
        'Spustí procedury automatické konverze databáze a zobrazí Progress
        ProcesStatusUpdate.mClose = False
        ' mClose is cleared and the form timer is switched on before the thread starts; the worker
        ' sets mClose back to True only when mUpdateDatabase has returned.
        FMain.FTimer.Enabled = True
        Dim mojetrida As New MojeTrida          'Vytvoříme instanci třídy
        ' The thread is not joined, so this sub returns at once while the conversion keeps
        ' running.
        Dim thread1 As New Thread(AddressOf mojetrida.ZahajeniUpdate)   'Vytvoříme objekt vlákna
        thread1.Start()                         'Spustíme vlákno
    End Sub

#End Region

#Region "  Konverze databáze "

    ''' <summary>
    ''' Converts the database at App.DBPath into a fresh copy of data.int, keeping the old data in
    ''' dated backups and in Temp\~1. It returns True unless a version check, a newer-than-supported
    ''' database or an exception stops it. On each of those stops the old file is copied back to
    ''' App.DBPath before returning.
    ''' </summary>
    Public Function mUpdateDatabase() As Boolean
        Dim mRow As Integer = 0, mIsSQL As Boolean
        Dim mQueryColumns As String, mQueryValues As String
        Dim mQuery As String, mText As String, mArrayPrimaryColumns() As String, mTextWhere As String
        Dim mTableConvert(1, 0) As String, mRunAuto As Boolean
        '
        'tady si uložím tabulky, které se nebudou konvertovat
        '0 - název tabulky
        '1 - primární klíče oddělené ","
        'Nemusí se konvertovat protože se konvertuje při každém spuštění
        Dim mTableOtherNotConvert() As String
        mRunAuto = False
        ' Starts as True; only the explicit failure exits and the Catch block turn it to False.
        mUpdateDatabase = True

        Try
            ProcesStatusUpdate.mValue = 0
            ProcesStatusUpdate.mText = Lng("DAT00022") & "..."

            ' One-time import from an old program-folder install. This runs only when data.dnk
            ' exists and the profile has no database yet, so a second start does not repeat it.
            If File.Exists(App.Path & "\data.dnk") And Not File.Exists(App.DBPath) Then
                'Vytvoříme zálohu databáze v připadě, že sem ji načetl,
                'protože bude zásah, takže nehrotíme s dalšímí věcmi.
                Dim Source As String = App.Path & "\data.dnk" 'Soubor co se má zálohovat 
                ' The backup name is the current date followed by whatever FindFreeFileNumber
                ' returns for that stem and ".dnk", so several backups on one day get different
                ' names.
                File.Copy(Source, App.PathApplicationData & "\Data\Backup\" & Format(Now, "yyyy-MM-dd") & FindFreeFileNumber(App.PathApplicationData & "\Data\Backup\" & Format(Now, "yyyy-MM-dd"), ".dnk") & ".dnk")
                File.Copy(Source, App.DBPath)

                'A provedeme převod aplikačních nastavení do registru a složek do nového umístění
                SetRegistryValue("timer_alarmfile", GetINIFile(App.Path & "\ekMinutka.ini", "alarmfile", ""))
                SetRegistryValue("timer_ontop", GetINIFile(App.Path & "\ekMinutka.ini", "ontop", ""))

                ' Backups, pictures and recipe folders are copied from the program folder into the
                ' profile data folder.
                mCopyFiles(App.Path & "\Backup", App.PathApplicationData & "\Data\Backup")
                mCopyFiles(App.Path & "\Pictures\Author", App.PathApplicationData & "\Data\Pictures\Author")
                mCopyFiles(App.Path & "\Pictures\Ingredient", App.PathApplicationData & "\Data\Pictures\Ingredient")
                mCopyFiles(App.Path & "\Pictures\Main", App.PathApplicationData & "\Data\Pictures\Main")
                '
                mCopyFiles(App.Path & "\New_recipes", App.PathApplicationData & "\NewRecipes")
                mCopyFiles(App.Path & "\Sendrecipes", App.PathApplicationData & "\SendRecipes")
            End If
            '
            Dim mSourceDB As String = App.PathApplicationData & "\Data\Backup\" & Format(Now, "yyyy-MM-dd") & FindFreeFileNumber(App.PathApplicationData & "\Data\Backup\" & Format(Now, "yyyy-MM-dd"), ".dnk") & ".dnk" 'Soubor co se má zálohovat 
            ' A second dated backup of whatever is now at App.DBPath is taken. The conversion only
            ' goes on if that file really exists afterwards.
            File.Copy(App.DBPath, mSourceDB)

            If File.Exists(mSourceDB) Then
                ClearDirectory(App.PathApplicationData & "\Temp\~1")
                ' Temp\~1 is emptied first, so data.dnk there is always the database just backed
                ' up. From here on this temp file is the source of all old data and the fallback
                ' copy.
                File.Copy(App.DBPath, App.PathApplicationData & "\Temp\~1\data.dnk", True)

                ' The connection is closed before the file is deleted. The template data.int then
                ' replaces App.DBPath, so the converted database always starts from the current
                ' structure.
                CloseSQLConnection()
                If File.Exists(App.DBPath) Then File.Delete(App.DBPath)
                File.Copy(App.Path & "\data.int", App.DBPath)

                'Definujeme tabulky a jejich primární klíče a
                ReDim mTableConvert(1, 18)               'Pole 0 - tabulka, 1 - primární klíč
                ' Row 0 of each column is the table to copy and row 1 is an optional key column.
                ' With a key, UpdateDB deletes a matching row before each insert; with an empty
                ' key it only inserts. The array order is the copy order.
                mTableConvert(0, 0) = "DownloadedPacks" : mTableConvert(1, 0) = ""
                mTableConvert(0, 1) = "Settings" : mTableConvert(1, 1) = "NameN"
                mTableConvert(0, 2) = "SettingsExtended" : mTableConvert(1, 2) = "RNAME"
                mTableConvert(0, 3) = "UserFields" : mTableConvert(1, 3) = "" 'pole 0,1 povinné, pole 1,1 může být prázdné -> potřebuji unikátní kód pro SQL SELECT a DELETE...
                mTableConvert(0, 4) = "Www" : mTableConvert(1, 4) = "rID"
                mTableConvert(0, 5) = "Recipe" : mTableConvert(1, 5) = ""
                mTableConvert(0, 6) = "Ingredients" : mTableConvert(1, 6) = ""
                mTableConvert(0, 7) = "Callendar" : mTableConvert(1, 7) = ""
                mTableConvert(0, 8) = "QuantityRecipe" : mTableConvert(1, 8) = "Caption"
                mTableConvert(0, 9) = "Activation" : mTableConvert(1, 9) = ""
                mTableConvert(0, 10) = "ShoppingList" : mTableConvert(1, 10) = ""
                mTableConvert(0, 11) = "ShoppingListRows" : mTableConvert(1, 11) = ""
                mTableConvert(0, 12) = "Diningmenu" : mTableConvert(1, 12) = ""
                mTableConvert(0, 13) = "DiningMenuRows" : mTableConvert(1, 13) = ""
                mTableConvert(0, 14) = "Tags" : mTableConvert(1, 14) = ""
                mTableConvert(0, 15) = "TagsLink" : mTableConvert(1, 15) = ""
                mTableConvert(0, 16) = "Nutrition" : mTableConvert(1, 16) = "rName"
                mTableConvert(0, 17) = "NutritionLink" : mTableConvert(1, 17) = "INGREDIENTS_CAPTION"
                mTableConvert(0, 18) = "Tips" : mTableConvert(1, 18) = "rID"
                '
                ReDim mTableOtherNotConvert(18)
                mTableOtherNotConvert(0) = "NetRecept"
                mTableOtherNotConvert(1) = ""
                mTableOtherNotConvert(2) = ""
                mTableOtherNotConvert(3) = "UzivPolozky"
                mTableOtherNotConvert(4) = "Web"
                mTableOtherNotConvert(5) = ""
                mTableOtherNotConvert(6) = ""
                mTableOtherNotConvert(7) = ""
                mTableOtherNotConvert(8) = ""
                mTableOtherNotConvert(9) = ""
                mTableOtherNotConvert(10) = ""
                mTableOtherNotConvert(11) = ""
                mTableOtherNotConvert(12) = ""
                mTableOtherNotConvert(13) = ""
                mTableOtherNotConvert(14) = ""
                mTableOtherNotConvert(15) = ""
                mTableOtherNotConvert(16) = ""
                mTableOtherNotConvert(17) = ""
                mTableOtherNotConvert(18) = ""
                '
                Dim mVersionDB As Integer = 0
                '
                '
                ProcesStatusUpdate.mText = Lng("DAT00023") & "..."
                ' The version is read from the temp copy, because App.DBPath now holds the
                ' template, not the user's data.
                mVersionDB = mUpdateVersionDatabase(App.PathApplicationData & "\Temp\~1\data.dnk")
                ' Version 0 means the copy gave no readable, numeric version. On a 64-bit system,
                ' an extra line DAT00030 is added to the message. Every branch here stops the
                ' conversion after the temp copy has been put back at App.DBPath.
                If mVersionDB < 31 Then File.Copy(App.PathApplicationData & "\Temp\~1\data.dnk", App.DBPath, True)
                If mVersionDB = 0 And Environment.Is64BitOperatingSystem Then
                    MessageBox.Show(Lng("DAT00026") & "!" & vbCrLf & vbCrLf & _
                                    Lng("DAT00043") & vbCrLf & _
                                    Lng("DAT00030") & "." & vbCrLf & _
                                    Lng("DAT00042") & ": support@recipe-app.example" & vbCrLf & vbCrLf & _
                                    Lng("DAT00007") & ".", Lng("DAT00008"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SetPermition()
                    mUpdateDatabase = False
                    Application.Exit()
                    Exit Function
                ElseIf mVersionDB < 1 Then
                        MessageBox.Show(Lng("DAT00026") & "!" & vbCrLf & vbCrLf & _
                                        Lng("DAT00043") & "." & vbCrLf & _
                                        Lng("DAT00042") & ": support@recipe-app.example" & vbCrLf & vbCrLf & _
                                        Lng("DAT00007") & ".", Lng("DAT00008"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        SetPermition()
                        mUpdateDatabase = False
                        Application.Exit()
                        Exit Function
                ElseIf mVersionDB < 20 Then
                        MessageBox.Show(Lng("DAT00026") & "!" & vbCrLf & vbCrLf & _
                                        Lng("DAT00027") & "." & vbCrLf & _
                                        Lng("DAT00042") & ": support@recipe-app.example" & vbCrLf & vbCrLf & _
                                        Lng("DAT00007") & ".", Lng("DAT00008"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        SetPermition()
                        mUpdateDatabase = False
                        Application.Exit()
                        Exit Function
                ElseIf mVersionDB < 31 Then
                        MessageBox.Show(Lng("DAT00026") & "!" & vbCrLf & vbCrLf & _
                                        Lng("DAT00044") & "." & vbCrLf & _
                                        Lng("DAT00042") & ": support@recipe-app.example" & vbCrLf & vbCrLf & _
                                        Lng("DAT00007") & ".", Lng("DAT00008"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        SetPermition()
                        mUpdateDatabase = False
                        Application.Exit()
                        Exit Function
                End If

                '
                'Smažeme veškeré záznamy, mohlo dojít k nesouladu struktur
                ProcesStatusUpdate.mValue = 0
                ProcesStatusUpdate.mText = Lng("DAT00004") & "..."

                'Veškeré záznamy smažeme, pak je jednodušší přidávat nové
                'aniž bychom hledali obdobné záznamy
                OpenSQLConnection("", False)
                ' The template may already contain rows. Emptying these tables lets UpdateDB
                ' insert old rows without looking for existing ones. The category link tables are
                ' cleared too, because UpdateDB rebuilds them from rCategory_ID values.
                ExecuteSQL("DELETE FROM Recipe", False)
                ExecuteSQL("DELETE FROM DININGMENUROWS", False)
                ExecuteSQL("DELETE FROM DININGMENU", False)
                ExecuteSQL("DELETE FROM Ingredients", False)
                ExecuteSQL("DELETE FROM DownloadedPacks", False)
                ExecuteSQL("DELETE FROM UserFields", False)
                ExecuteSQL("DELETE FROM Conversion", False)
                ExecuteSQL("DELETE FROM DownloadedPacks", False)
                ExecuteSQL("DELETE FROM ShoppingList", False)
                ExecuteSQL("DELETE FROM ShoppingListRows", False)
                ExecuteSQL("DELETE FROM UserFields", False)
                ExecuteSQL("DELETE FROM Callendar", False)
                ExecuteSQL("DELETE FROM Diningmenu", False)
                ExecuteSQL("DELETE FROM DiningMenuRows", False)
                ExecuteSQL("DELETE FROM Tags", False)
                ExecuteSQL("DELETE FROM TagsLink", False)
                ExecuteSQL("DELETE FROM CATEGORIESLINK", False)
                ExecuteSQL("DELETE FROM CATEGORIESMENULINK", False)

                '
                ProcesStatusUpdate.mText = Lng("DAT00003") & "..."
                '
                Select Case mVersionDB
                    ' Versions below 31 have already left the function above, so the first two
                    ' cases do no work here. As a worked example, version 35 matches "< 41" and
                    ' copies with 31, 100 matches "< 431" and copies with 42, and a version above
                    ' App.DataVersion is refused.
                    Case Is < 23
                        '<< Přepsáno

                    Case Is < 31
                        '<< Přepsáno

                    Case Is < 41
                        UpdateDB(mTableConvert, 31)

                    Case Is < 431
                        UpdateDB(mTableConvert, 42)

                    ' A database newer than the program cannot be converted down, so the untouched
                    ' temp copy is put back at App.DBPath. The connection is closed first so the
                    ' file can be overwritten.
                    Case Is > App.DataVersion
                        MsgBox(Lng("DAT00010") & "!" & vbCrLf & _
                               Lng("DAT00011") & "." & vbCrLf & vbCrLf & _
                               Lng("DAT00012") & ": http://www.recipe-app.example", MsgBoxStyle.Critical, Lng("ERR00011"))
                        CloseSQLConnection()
                        File.Copy(App.PathApplicationData & "\Temp\~1\data.dnk", App.DBPath, True)
                        mUpdateDatabase = False
                        Exit Function
                End Select

                ' The bar is set to its maximum so the final status shows a full progress bar.
                ProcesStatusUpdate.mText = Lng("DAT00020") & "..."
                ProcesStatusUpdate.mValue = ProcesStatusUpdate.mMaxValue
                ProcesStatusUpdate.mText = Lng("DAT00021") & "..."
            Else
                Err.Number = CInt("13667")
                Err.Description = "Error backup database. Convert database interrupt."
            End If
        Catch ex As Exception
            ' Any exception is logged with its stack trace, shown to the user and turns the result
            ' into False. The Finally block then closes the connection.
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            mUpdateDatabase = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, Lng("ERR00011"))
        Finally
            ' Runs on every exit path, including the early Exit Function returns, so the worker
            ' thread never leaves a connection open.
            CloseSQLConnection()
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored data version of the database at mPathDatabase, or 0 when it cannot be
    ''' read. Whether Jet or Firebird is used depends on Update_AccessDB, which an earlier
    ''' IsUpdatedDatabase call must have set.
    ''' </summary>
    Public Function mUpdateVersionDatabase(ByVal mPathDatabase As String) As Integer
        Dim mData As String
        mUpdateVersionDatabase = 0

        If Update_AccessDB Then
            mUpdateVersionDatabase = mUpdateVersionDatabaseAccess(mPathDatabase)
            Exit Function
        Else
            ' If the connection cannot be opened, the result stays 0, which mUpdateDatabase treats
            ' as an unreadable database.
            If OpenSQLConnection(mPathDatabase, False) Then
                mData = SelectSQL("SELECT ValueN FROM Settings WHERE NameN='eDataVersion'")
                If mData <> "" Then
                    ' Only a numeric value is accepted, converted implicitly to Integer; an empty
                    ' or non-numeric value leaves 0.
                    If IsNumeric(mData) Then mUpdateVersionDatabase = mData
                Else
                    'Odpovídá strukturu tabulky v databázi - byla již konvertována.
                End If
                CloseSQLConnection()
            End If
        End If
    End Function

    ''' <summary>
    ''' Jet/OLE DB variant of the version read. It stores its connection string in the shared
    ''' ConnString2 and tries the older Nastaveni/DatoveCislo layout first, falling back to
    ''' Settings/eDataVersion.
    ''' </summary>
    Public Function mUpdateVersionDatabaseAccess(ByVal mPathDatabase As String) As Integer
        mUpdateVersionDatabaseAccess = 0

        ConnString2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mPathDatabase & "; Jet OLEDB:Database Password=<DB_PASSWORD>;"

        Dim mData As String = SelectSQL_Access("SELECT ValueN FROM Nastaveni WHERE NameN='DatoveCislo'", ConnString2)
        ' SelectSQL_Access returning "ERROR" is taken to mean the first query failed, so the
        ' second, newer layout is tried. A non-numeric answer from either query gives 0.
        If mData = "ERROR" Then
            mData = SelectSQL_Access("SELECT ValueN FROM Settings WHERE NameN='eDataVersion'", ConnString2)
            If mData <> "" Then
                If IsNumeric(mData) Then mUpdateVersionDatabaseAccess = mData
            Else
                'Odpovídá strukturu tabulky v databázi - byla již konvertována.
            End If
        Else
            If IsNumeric(mData) Then mUpdateVersionDatabaseAccess = mData
        End If

    End Function

    ''' <summary>
    ''' Copies every table listed in mTabel from the old temp database into the open target, row by
    ''' row, as INSERT statements. It then fixes category links, media flags, dates and the stored
    ''' data version. mVersionDB only picks version-specific extras: the category rewrite for 23,
    ''' the Diningmenu skip for 23 and 31, and the extra steps for versions below 31. The last
    ''' UPDATE of Settings writes App.DataVersion, so the next IsUpdatedDatabase call accepts the
    ''' result.
    ''' </summary>
    Public Sub UpdateDB(ByVal mTabel(,) As String, ByVal mVersionDB As Integer)
        Dim mColumns As String = "", mValue As String = ""
        Dim iField As Integer, iRow As Integer
        Dim mSQL As String, mSQL2 As String, mTextWhere As String, mPrimaryColumns() As String
        Dim mRow As Integer
        Dim mQuery As String, myDataTable As DataTable
        Dim mOleDbDataAdapter1 As OleDb.OleDbDataAdapter, mDeleted As String = ""
        mOleDbDataAdapter1 = New OleDb.OleDbDataAdapter

        Try
            ' An old error log is removed so the log reflects only this conversion. Any failure to
            ' delete it is ignored.
            If File.Exists(App.PathApplicationData & "\errorlog.log") Then File.Delete(App.PathApplicationData & "\errorlog.log")
        Catch ex As Exception
        End Try

        '
        OpenSQLConnection(App.PathApplicationData & "\Temp\~1\data.dnk", True)

        '
        '-------------------------------------------------------------------------------------------
        'U verze 23->31 jsou další modifikace
        If mVersionDB = 23 Then
            ' For version 23, recipes in category 0 are moved to category 18 before copying, so
            ' their category link rows use 18.
            ExecuteSQL("UPDATE RECIPE SET rCategory_ID = 18 WHERE rCategory_ID = 0", True)
        End If

        ' The upper bound is taken from the second dimension because tables are stored down the
        ' columns of the array.
        For iTabel As Integer = 0 To UBound(mTabel, 2)
            '
            ProcesStatusUpdate.mValue = 0
            FMain.FProgress.Value = 0
            FMain.FProgress.Refresh()

            ' Tables are copied in array order. When UpdateDB runs with 31, Diningmenu is skipped
            ' and the tables after it are copied.
            If SelectSQL2("SELECT count(*) FROM " & mTabel(0, iTabel)) <> "ERROR" Then
                'Pokud tabulka existuje, dáme pozor, zda existovalá stejnojmenná,
                'mohlo to při aktualizaci zůstat, ale to vůbec nevadi

                If LCase(mTabel(0, iTabel)) = "diningmenu" And (mVersionDB = 31 Or mVersionDB = 23) Then
                    'Stará konvertovaná tabulka z verze 23, napadlo mne přejmenovat tabulku,
                    'ale to nepotřebuji protože uživatel jí nemohl použít, takže
                    'smažu tabulky celé.
                    Continue For
                Else
                    'Načteme všechny záznamy, aby to šlo rychleji
                    ProcesStatusUpdate.mText = Lng("DAT00013") & " '" & mTabel(0, iTabel) & "' ..."

                    ' All rows of the table are loaded at once. An empty table sends no INSERT and
                    ' leaves the progress maximum unchanged.
                    myDataTable = SelectToDataTable("SELECT * FROM " & mTabel(0, iTabel), mTabel(0, iTabel))
                    If myDataTable.Rows.Count > 0 Then
                        ProcesStatusUpdate.mMaxValue = myDataTable.Rows.Count
                        ' The column list and the value list below must skip exactly the same
                        ' three cases (rdelete in diningmenurows, rcategory_id in recipe and
                        ' diningmenu). Otherwise the INSERT would have mismatched column and value
                        ' counts.
                        mColumns = ""
                        ' Adding Data to "Columns"
                        For iField = 0 To myDataTable.Columns.Count - 1
                            If LCase(myDataTable.TableName) = "diningmenurows" And LCase(myDataTable.Columns(iField).ColumnName) = "rdelete" Then
                                'Chybný název sloupce, zde není přidáván
                            ElseIf (LCase(myDataTable.TableName) = "recipe" And LCase(myDataTable.Columns(iField).ColumnName) = "rcategory_id") Or (LCase(myDataTable.TableName) = "diningmenu" And LCase(myDataTable.Columns(iField).ColumnName) = "rcategory_id") Then
                                'Šmahem
                            Else
                                mColumns = mColumns & myDataTable.Columns(iField).ColumnName & ", "
                            End If
                        Next
                        mColumns = RemoveLastSeparator(mColumns, ", ")

                        ' mMaxValue is the row count, so mValue goes from 0 to count − 1.
                        For iRow = 0 To myDataTable.Rows.Count - 1
                            'Aktualizuj progres
                            ProcesStatusUpdate.mValue = iRow

                            ' Adding Data to "Rows"
                            mValue = ""
                            For iField = 0 To myDataTable.Columns.Count - 1
                                If LCase(myDataTable.TableName) = "diningmenurows" And LCase(myDataTable.Columns(iField).ColumnName) = "rdelete" Then
                                    'Chybný název sloupce, zde není přidáván
                                ElseIf LCase(myDataTable.TableName) = "recipe" And LCase(myDataTable.Columns(iField).ColumnName) = "rcategory_id" Then
                                    'Jen v tabulce Receptu pokud existuje RCATEGORY_ID, pak jej musíme ošetřit.
                                    mQuery = "Select count(*) FROM CATEGORIESLINK WHERE RCATEGORY_ID = " & Trim(myDataTable.Rows(iRow)("RCATEGORY_ID").ToString) & " AND ITEM_ID = '" & Replace(Trim(myDataTable.Rows(iRow)("RID").ToString), "'", "''") & "'"
                                    ' The count query ensures each (category, recipe) pair is
                                    ' inserted into CATEGORIESLINK only once. The old rCategory_ID
                                    ' column itself is not copied into Recipe.
                                    mDeleted = SelectSQL(mQuery)
                                    If mDeleted = "0" Then
                                        ExecuteSQL("INSERT INTO CATEGORIESLINK (RCATEGORY_ID, ITEM_ID) VALUES (" & Trim(myDataTable.Rows(iRow)("RCATEGORY_ID").ToString) & ", '" & Replace(Trim(myDataTable.Rows(iRow)("RID").ToString), "'", "''") & "')", False)
                                    End If
                                ElseIf LCase(myDataTable.TableName) = "diningmenu" And LCase(myDataTable.Columns(iField).ColumnName) = "rcategory_id" Then
                                    'Jen v tabulce DiningMenu - V nové verzi je RCATEGORY_ID v menu, jelikož každé menu
                                    'může náležet až do tří kategorií, kde také může mít vložené recepty.
                                    mQuery = "Select count(*) FROM CATEGORIESMENULINK WHERE RCATEGORY_ID = " & Trim(myDataTable.Rows(iRow)("RCATEGORY_ID").ToString) & " AND ITEM_ID = '" & Replace(Trim(myDataTable.Rows(iRow)("RID").ToString), "'", "''") & "'"
                                    mDeleted = SelectSQL(mQuery)
                                    If mDeleted = "0" Then
                                        ExecuteSQL("INSERT INTO CATEGORIESMENULINK (RCATEGORY_ID, ITEM_ID) VALUES (" & Trim(myDataTable.Rows(iRow)("RCATEGORY_ID").ToString) & ", '" & Replace(Trim(myDataTable.Rows(iRow)("RID").ToString), "'", "''") & "')", False)
                                    End If
                                Else
                                    ' SaveFieldDB receives the trimmed text of the field and the
                                    ' column's .NET type and returns the SQL literal. The order of
                                    ' values follows the column order of the DataTable, matching
                                    ' mColumns.
                                    mValue = mValue & SaveFieldDB(Trim(myDataTable.Rows(iRow).Item(iField).ToString), myDataTable.Columns(iField).DataType) & ", "
                                End If
                            Next
                            mValue = RemoveLastSeparator(mValue, ", ")
                            ' The target table name comes from the DataTable, which
                            ' SelectToDataTable was given as the source table name, so source and
                            ' target tables match by name.
                            mQuery = "INSERT INTO " & myDataTable.TableName & " (" & mColumns & ") VALUES (" & mValue & ")"

                            If mTabel(1, iTabel) <> "" Then
                                'Pokud jsou primární klíče, pak smažeme již obdobný záznam
                                'kvůli chybám ve strukturách.
                                'POZOR: starou databázi není možné aktualizovat z důvodu, že
                                'databáze si ukládá String - RNAME jako češtinu bez
                                'diakritiky a tím dojde k smazání správného, originálního řádku
                                'Ale tyto závady zůstanou a nová databáze již to nevylučuje
                                'spravovat, proto stržíme vše.
                                Dim mParam() As String
                                ' For a keyed table such as Settings with key NameN, a row whose
                                ' NameN is X first runs DELETE FROM Settings WHERE NameN = <X as
                                ' literal>. That replaces the template's own row of the same key
                                ' with the user's one. Reusing iField here is harmless because the
                                ' column loop has already finished.
                                mParam = Split(mTabel(1, iTabel), ",")
                                mValue = ""
                                For iField = 0 To UBound(mParam)
                                    mValue = mValue & mParam(iField) & " = " & SaveFieldDB(CStr(myDataTable.Rows(iRow)(mParam(iField))), myDataTable.Columns(mParam(iField)).DataType) & ", "
                                Next iField
                                mValue = RemoveLastSeparator(mValue, ", ")
                                ExecuteSQL("DELETE FROM " & mTabel(0, iTabel) & " WHERE " & mValue, False)
                            End If

                            ' The insert runs after any delete, so the user's row is the one that
                            ' remains. Its result string is kept in mSQL but not checked.
                            mSQL = ExecuteSQL(mQuery, False)
                        Next iRow
                    End If
                End If
            End If
        Next iTabel
        '-------------------------------------------------------------------------------------------
        '
        App.Language = GetRegistryValue("Language", "")
        ' The language comes from the registry, with "czech" as the default when nothing is
        ' stored, so that ChangeTextDBCategory below has a language to work with.
        If App.Language = "" Then App.Language = "czech"
        '
        ChangeTextDBCategory()
        '
        ExecuteSQL("UPDATE RECIPE SET RISMEDIAINCLUDE = 0 WHERE RISMEDIAINCLUDE = 1", False)
        ' Together with the reset to 0 just above, this leaves RISMEDIAINCLUDE at 1 only for
        ' recipes that have a picture or a video. Recipe dates of 0 are then set to today, and the
        ' stored version is raised to App.DataVersion.
        ExecuteSQL("UPDATE RECIPE SET RISMEDIAINCLUDE = 1 WHERE RPICTURE IS NOT NULL OR RVIDEO IS NOT NULL", False)
        '
        'Aktualizujeme data receptů a založení, pokud je 0, aby
        'nebylo v kategorii S čím chcete vařit?
        ExecuteSQL("UPDATE Recipe SET rDate=" & eDateToInteger(Now) & " WHERE rDate = 0", False)
        '
        'Pro novou instanci musíme aktualizovat nové číslo DataVersion
        ExecuteSQL("UPDATE Settings SET ValueN = '" & App.DataVersion & "' WHERE NameN = 'eDataVersion'", False)
        '
        If mVersionDB < 31 Then
            ' For sources older than 31, a favourites entry is added to USERQUERY with a localized
            ' name. The stored template pointers are then removed from Settings.
            ExecuteSQL("INSERT INTO USERQUERY (RID, RORDER, RHIDDEN, RNAME, RPICTURE, RSELECT) VALUES (2, 2, 0, " & SaveField(Lng("STA00013"), 0) & ", 'smile.png', 'WHERE A.rFavourite=1 AND A.rIsErrorRecipe=0 ORDER BY A.RNAME ASC')", False)
            'Vymazat všechny ukaztele - protože šablony jsou opraveny.
            ExecuteSQL("DELETE from settings where namen in ('eTemplateDayCallendar','eTemplateMaster', 'eTemplateMasterSize', 'eTemplatePreview', 'eTemplatePrintRecipe', 'eTemplatePrintShoppingList', 'eTemplatePreviewMenu','eTemplateMasterMenu', 'eTemplatePrintMenu')", False)
        End If

        'Aktualizuj 4.0.6.24
        ExecuteSQL("UPDATE Ingredients SET rnote = NULL WHERE rcaption = rnote AND rcaption <> ''", False)
    End Sub


#End Region

#Region "  Kontrola verze databáze "

    ''' <summary>
    ''' True when the database at App.DBPath can be opened as Firebird and its eDataVersion equals
    ''' App.DataVersion or the text "441". When the open fails or throws, the Jet check decides
    ''' instead. Either path sets Update_AccessDB for later version reads.
    ''' </summary>
    Public Function IsUpdatedDatabase() As Boolean
        Dim mData As String = ""
        IsUpdatedDatabase = False

        Try
            ' The shared Database value must point at App.DBPath before OpenSQLConnection("") is
            ' called.
            Database = App.DBPath       'Každá databáze může být rozdílná, naplníme ještě před testem
            If OpenSQLConnection("", False) Then
                mData = SelectSQL("SELECT ValueN FROM Settings WHERE NameN = 'eDataVersion'")
                CloseSQLConnection()

                Update_AccessDB = False
                ' Update_AccessDB is cleared only after a successful Firebird open, so the later
                ' version read uses Firebird too.
                If mData = CStr(App.DataVersion) Or mData = "441" Then IsUpdatedDatabase = True
            Else
                ' A file that Firebird cannot open is tried as a Jet database.
                IsUpdatedDatabase = IsUpdatedDatabaseAccess()
            End If
        Catch
            IsUpdatedDatabase = IsUpdatedDatabaseAccess()
        End Try
    End Function

    ''' <summary>
    ''' Jet check used when Firebird cannot open the file. It only accepts an exact match with
    ''' App.DataVersion, and it sets the shared ConnString.
    ''' </summary>
    Public Function IsUpdatedDatabaseAccess() As Boolean
        Dim mData As String = ""
        IsUpdatedDatabaseAccess = False

        Try
            ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & App.DBPath & "; Jet OLEDB:Database Password=<DB_PASSWORD>;"
            mData = SelectSQL_Access("SELECT ValueN FROM Settings WHERE NameN = 'eDataVersion'", ConnString)
            If mData = CStr(App.DataVersion) Then IsUpdatedDatabaseAccess = True
            ' The flag is set only if the query did not throw. When it did, the result is False
            ' and the flag keeps its earlier value.
            Update_AccessDB = True
        Catch
            IsUpdatedDatabaseAccess = False
        End Try
    End Function

    ''' <summary>
    ''' Writes a setting by inserting it when no row with that NameN exists and updating it
    ''' otherwise. The result is True only when ExecuteSQL returns "OK". A count other than "0",
    ''' including an error text, takes the update path.
    ''' </summary>
    Public Function UlozNastaveni(ByVal mField As String, ByVal mValue As String) As Boolean
        Dim mSQL As String
        mSQL = SelectSQL("SELECT Count(*) FROM Settings WHERE NameN=" & SaveField(mField, 0))
        If mSQL = "0" Then
            mSQL = ExecuteSQL("INSERT INTO Settings (NameN, ValueN) VALUES (" & SaveField(mField, 0) & "," & SaveField(mValue, 0) & ")", False)
            If mSQL = "OK" Then
                UlozNastaveni = True
            Else
                UlozNastaveni = False
            End If
        Else
            ' In the update, the name in the WHERE clause is built with ReplacedString and quotes
            ' instead of SaveField, unlike the insert and the count query.
            mSQL = ExecuteSQL("UPDATE Settings SET ValueN=" & SaveField(mValue, 0) & " WHERE NameN='" & ReplacedString(mField, "¯", "'") & "'", False)
            If mSQL = "OK" Then
                UlozNastaveni = True
            Else
                UlozNastaveni = False
            End If
        End If
    End Function

#End Region

#Region "  Vytvoření vlákna pro automatické spuštění konverze "

    ''' <summary>
    ''' Wrapper that gives the background thread an instance method to start. After mUpdateDatabase
    ''' returns, it sets mClose and stops the advertising, in that order, whatever the conversion
    ''' returned.
    ''' </summary>
    Public Class MojeTrida
        Public Sub ZahajeniUpdate()
            mUpdateDatabase()
            ' mClose is set only here, after the whole conversion has finished, so it marks the
            ' end of the worker thread's work.
            ProcesStatusUpdate.mClose = True
            StopShowReklam()
        End Sub
    End Class

#End Region

End Module
