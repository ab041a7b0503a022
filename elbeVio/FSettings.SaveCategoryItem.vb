' Writes one category tree node into the CATEGORY or CATEGORYMENU table as an insert or update,
' and copies App.Ekucharka_ID to the clipboard.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Net.Mail

Partial Public Class FSettings
    Inherits Form

#Region "SAVE"

    Private Sub SaveCategoryItem(ByRef mNode As TreeNode, ByVal mPocitions As Integer, Optional ByVal isMenu As Boolean = False)
    Dim mCategoryText, mCategoryType, mID, mPID As String
    Dim mCategory As String()

        If isMenu Then
            mCategoryType = "CATEGORYMENU"
        Else
            mCategoryType = "CATEGORY"
        End If
        ' mNode must have a parent, since its Name is used for mPID. SaveIDs gathers each saved ID
        ' followed by ", ".
        mCategoryText = mNode.Text : mPID = GetCategoryIDFromTree(mNode.Parent.Name, mCategoryType) : mID = GetCategoryIDFromTree(mNode.Name, mCategoryType) : SaveIDs &= mID & ", "

        ' A count of "0" for this RID means the row is new and is inserted. Otherwise the existing
        ' row is updated.
        If SelectSQL("SELECT count(*) FROM " & mCategoryType & " WHERE RID = " & mID) = "0" Then
            mCategory = {"INSERT INTO ", mCategoryType, " (RID, RCATEGORY, RPOSITIONS, RPARENT_ID, RCATEGORYTEXT)" & _
                              " VALUES (", mID, ", NULL, ", CStr(mPocitions), ", ", mPID, ", ", SaveField(mCategoryText, 0), ")"}
            ExecuteSQL(String.Concat(mCategory), False)
            ' After an insert, a node whose Name starts with "new" in any case is renamed to its
            ' resolved ID.
            If LCase(Strings.Left(mNode.Name, 3)) = "new" Then mNode.Name = mID
        Else
            mCategory = {"UPDATE ", mCategoryType, " SET RPOSITIONS = ", CStr(mPocitions), ", RPARENT_ID = ", mPID, ", RCATEGORYTEXT = ", SaveField(mCategoryText, 0), " WHERE RID = ", mID}
            ExecuteSQL(String.Concat(mCategory), False)
        End If
    End Sub

#End Region

    Private Sub FBCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FBCopy.Click

        ' Any clipboard failure is caught and ignored.
        Try
            Clipboard.Clear()
            Clipboard.SetText(App.Ekucharka_ID)
        Catch ex As Exception
        End Try
    End Sub

End Class
