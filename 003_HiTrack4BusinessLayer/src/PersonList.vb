' Builds person DataSets through PersonListDataSet, passing each query's parameters in a Hashtable
' keyed by parameter name. getPersonList takes one of two paths depending on IsHiTrack5DB. For one
' database it sends separate first-name, last-name and role-clause filters. For the other it sends
' a single search string, then reshapes the result table so callers get the same columns either
' way.
Imports System.Data
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class PersonList

    Public Function getSystemUseType(ByVal conn As String) As DataSet
        Dim hash As Hashtable
        Dim Typeddataset As New PersonListDataSet(conn)
        hash = New Hashtable
        hash.Add("TableName", "System_Use_Type")
        Typeddataset.Fill(hash, "SystemUseType")
        Return Typeddataset
    End Function

    Public Function getPersonList(ByVal conn As String, ByVal facility_id As Guid, ByVal lastName As String, ByVal firstName As String, ByVal systemRoleWhereClause As String, ByVal IncludeHTUsers As Boolean) As DataSet
        Dim hash As Hashtable
        Dim Typeddataset As New PersonListDataSet(conn)
        ' The appended text starts with "and", so systemRoleWhereClause must already hold a
        ' condition that this can extend.
        If IncludeHTUsers = False Then
            systemRoleWhereClause += " and id not in (select id from HT_user)"
        End If
        hash = New Hashtable
        hash.Add("facility_id", facility_id)
        If (IsHiTrack5DB(conn) = False) Then
            hash.Add("lastName", lastName)
            hash.Add("firstName", firstName)
            hash.Add("systemRoleWhereClause", systemRoleWhereClause)
        Else
            Dim specialClause As String = systemRoleWhereClause
            Dim criteria As String = ""
            ' The first name wins when present. For example, first "Ann" with last "Lee" searches
            ' "Ann", while first "" with last " Lee " searches "Lee". firstName must not be
            ' Nothing here, because Trim is called on it.
            If firstName.Trim = "" Then
                criteria = lastName.Trim
            Else
                criteria = firstName.Trim
            End If

            hash.Add("criteria", criteria)
            ' This path passes the role clause under the key "specialWhereClause" instead of
            ' "systemRoleWhereClause".
            hash.Add("specialWhereClause", systemRoleWhereClause)
        End If

        Typeddataset.Fill(hash, "PersonList")
        ' The rest of this block renames FullName to name and adds any missing gender, honorific,
        ' city, first_name or last_name column. Code written for the other result shape can then
        ' read the same column names.
        If IsHiTrack5DB(conn) = True Then
            Dim theColumn As DataColumn = Typeddataset.Tables(0).Columns("FullName")
            If Not theColumn Is Nothing Then
                theColumn.ColumnName = "name"
            End If
            If Not Typeddataset.Tables(0).Columns.Contains("gender") Then
                Typeddataset.Tables(0).Columns.Add("gender")
            End If
            If Not Typeddataset.Tables(0).Columns.Contains("honorific") Then
                Typeddataset.Tables(0).Columns.Add("honorific")
            End If
            If Not Typeddataset.Tables(0).Columns.Contains("city") Then
                Typeddataset.Tables(0).Columns.Add("city")
            End If
            If Not Typeddataset.Tables(0).Columns.Contains("first_name") Then
                Typeddataset.Tables(0).Columns.Add("first_name")
                ' first_name takes only the text after the first comma. For example, "Lee, Ann"
                ' gives " Ann" with its leading space kept, and a name with no comma leaves
                ' first_name null.
                For Each row As DataRow In Typeddataset.Tables(0).Rows
                    If NonNullDataItemString(row, "name").Contains(",") Then
                        row("first_name") = NonNullDataItemString(row, "name").Split(","c)(1)
                    End If
                Next
            End If
            If Not Typeddataset.Tables(0).Columns.Contains("last_name") Then
                Typeddataset.Tables(0).Columns.Add("last_name")
                ' last_name takes the text before the first comma, or the whole name when there is
                ' no comma, so it is filled for every row.
                For Each row As DataRow In Typeddataset.Tables(0).Rows
                    If NonNullDataItemString(row, "name").Contains(",") Then
                        row("last_name") = NonNullDataItemString(row, "name").Split(","c)(0)
                    Else
                        row("last_name") = NonNullDataItemString(row, "name")
                    End If
                Next
            End If
            ' The added columns and values count as pending changes. Accepting them marks every
            ' row Unchanged, so a later update of this DataSet would not treat them as edits.
            If Typeddataset.HasChanges Then
                Typeddataset.AcceptChanges()
            End If
        End If
        Return Typeddataset
    End Function

End Class 'PersonList
