' Checks an online pack listing against the local DownloadedPacks table, counting packs not yet
' imported and the recipes they hold, and can also fill a grid with every listed pack. Two further
' helpers pick the next free numbered suffix for a file name and choose one of three word forms by
' count. The functions share no state and need no call order.
Option Explicit On
Imports System.Security.Cryptography
Imports System.IO


Partial Module Functions
    ' mCheckPackRecipes = function check new recipes
    ' result: True if there are new packs for import
    ' parameters:  
    '              mCountNewRecipesPacks [Int] = count file packs for import
    '              mCounRecipes [Int] = count recipes in new packs
    Public Function mCheckPackRecipes(ByRef mCountNewRecipesPacks As Integer, ByRef mCounRecipes As Integer, ByRef mFCPackagesList As DataGridView, Optional GetCheckListBox As Boolean = False) As Boolean
        Dim mInfoDownload As String
        Dim isYesImportPack As Boolean = False
        Dim mTmpPackName As String = ""
        Dim mTempNamePacks As String = ""
        Dim mImportPack As String = ""
        Dim i As Integer

        ' Only the pack count is reset here; mCounRecipes is not, so the recipe total is added
        ' onto whatever value the caller passes in.
        mCountNewRecipesPacks = 0
        mCheckPackRecipes = False

        If Main.App.OnlineRunning = True Then
            If GetCheckListBox = True Then mFCPackagesList.Rows.Clear()
            ' get info file packages online 
            mInfoDownload = DownloadInfoFile("http://recipe-packs.example/packs.php")

            ' An empty download leaves the result False and the pack count at zero.
            If mInfoDownload <> "" Then
                Dim mTempInfoPacksSplit() As String, mTempInfoPackLine() As Object
                Dim vJ As Integer = 0

                mTempInfoPacksSplit = Split(mInfoDownload, vbLf)
                For i = 0 To UBound(mTempInfoPacksSplit)
                    ' Each listing line is split on "|": field 0 is the pack name, 1 a
                    ' description, 2 its recipe count, 3 and 4 further numeric columns; lines with
                    ' fewer than three fields are skipped.
                    mTempInfoPackLine = Split(mTempInfoPacksSplit(i), "|")
                    If UBound(mTempInfoPackLine) > 1 Then
                        ' A pack is new when no DownloadedPacks row matches its name plus ".ecf";
                        ' single quotes are doubled so the name stays inside the SQL literal.
                        isYesImportPack = mCBool(Firebird.SelectSQL("SELECT rName FROM DownloadedPacks WHERE rName = '" & Replace(CStr(mTempInfoPackLine(0)), "'", "''") & ".ecf'") = "")
                        If isYesImportPack = True Then
                            mCounRecipes = mCounRecipes + CInt(mTempInfoPackLine(2))
                            mCountNewRecipesPacks += 1
                            mCheckPackRecipes = True
                        End If
                        If GetCheckListBox = True Then
                            mTmpPackName = CStr(mTempInfoPackLine(0))
                            mFCPackagesList.Rows.Add()
                            mFCPackagesList.Item(0, vJ).Value = mTempInfoPackLine(0)
                            mFCPackagesList.Item(1, vJ).Value = isYesImportPack
                            mFCPackagesList.Item(2, vJ).Value = mTempInfoPackLine(0) & ".ecf"
                            mFCPackagesList.Item(3, vJ).Value = mTempInfoPackLine(2)
                            mFCPackagesList.Item(6, vJ).Value = mConvertDiacritic(mTempInfoPackLine(1))
                            mFCPackagesList.Item(4, vJ).Value = mCIntPlus(mTempInfoPackLine(3))
                            mFCPackagesList.Item(5, vJ).Value = mCIntPlus(mTempInfoPackLine(4))
                            mFCPackagesList.Item(7, vJ).Value = isYesImportPack
                        End If
                        ' vJ counts only accepted lines, so grid rows stay contiguous even when
                        ' blank or short lines are skipped.
                        vJ = vJ + 1
                    End If
                Next
            End If
        End If
    End Function
    Public Function FindFreeFileNumber(ByVal mFile As String, ByVal mFileSuffix As String) As String
        Dim i As Integer
        ' Returns only the suffix, not the full name; with -001 and -002 present, the loop starts
        ' at 2, stops at 3 and returns that number through DoplnZnak.
        If System.IO.File.Exists(mFile & "-001" & mFileSuffix) = True Then
            i = 2
            Do While System.IO.File.Exists(mFile & "-" & DoplnZnak(CStr(i), "0", 3) & mFileSuffix) = True
                i = i + 1
            Loop
            FindFreeFileNumber = "-" & DoplnZnak(i, "0", 3)
        Else
            FindFreeFileNumber = "-001"
        End If
    End Function
    Public Function mConvertWord(mValue As Integer, m1Word As String, m2Word As String, m3Word As String) As String
        ' Picks a form by count: 1 takes the first, 2 to 4 the second, 0 and 5 upward the third (3
        ' gives m2Word, 7 gives m3Word); negatives are below 5 and take the second.
        Select Case mValue
            Case 0 : mConvertWord = Lng(m3Word)
            Case 1 : mConvertWord = Lng(m1Word)
            Case Else
                If mValue < 5 Then
                    mConvertWord = Lng(m2Word)
                Else
                    mConvertWord = Lng(m3Word)
                End If
        End Select
    End Function
End Module
