Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer

''' <summary>
''' Holds the inputs for generating one user-defined report: the where clause, the sort clause, a
''' comma-separated list of element ids and a matching comma-separated list of selection functions.
''' The constructor checks that the two lists have the same count, stores all four strings as given,
''' and exposes them through read-only properties.
''' </summary>
Public Class UserDefinedReportGenerationRequest

    Private m_selectionFunctions As String
    Private m_whereClause As String
    Private m_sortClause As String
    Private m_IncludeElementClause As String

    ''' <param name="include_elements_csv"> comma separated list of include element ids</param>
    ''' <param name="elements_selection_functions_csv"> comma separted list of select 
    ''' functions for each include element id</param>
    Public Sub New(ByVal whereClause As String, ByVal sortClause As String, _
                    ByVal include_elements_csv As String, ByVal elements_selection_functions_csv As String)
        ' The lists are compared only by how many parts each has after splitting on commas. For
        ' example, "3,5,7" against "max,min" gives 3 and 2 and throws, while "3,5" against
        ' "max,min" passes. An empty string splits into one part, so two empty lists also pass,
        ' and a Nothing argument fails on the Split call.
        If (include_elements_csv.Split(","c).Length <> elements_selection_functions_csv.Split(","c).Length) Then
            Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("Programming Error:  A UDR was constructed with the wrong number of elements and/or element selection functions.")
        End If
        ' All four values are stored as passed, without trimming or further checks, and cannot be
        ' changed after construction.
        Me.m_whereClause = whereClause
        Me.m_sortClause = sortClause
        Me.m_IncludeElementClause = include_elements_csv
        Me.m_selectionFunctions = elements_selection_functions_csv
    End Sub

    Public ReadOnly Property WhereClause() As String
        Get
            Return m_whereClause
        End Get
    End Property
    Public ReadOnly Property SortClause() As String
        Get
            Return m_sortClause
        End Get
    End Property
    Public ReadOnly Property IncludeElementsClause() As String
        Get
            Return m_IncludeElementClause
        End Get
    End Property
    Public ReadOnly Property SelectionFunctionsForElementsClause() As String
        Get
            Return m_selectionFunctions
        End Get
    End Property
End Class
