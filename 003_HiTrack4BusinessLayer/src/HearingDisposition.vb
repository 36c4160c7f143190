' Wraps one HearingDispositionDataSet to load, display, add, change and delete a baby's hearing
' disposition records. The default property loads one baby's rows, and the row lookup, per-ear
' filtering and CanAutoSave read that loaded data, so it must be called first. Writes go straight
' to the database with Update, and failures return a failure value and store the exception text
' for Messages instead of throwing.
#Region "Option"
Option Strict Off
Option Explicit On
#End Region

#Region "Imports"
Imports HiTrack_4.BusinessLayer.DataAccess
#End Region

Public Class HearingDisposition

#Region " Implementation "

    Private  m_ConnectionString As String
    ''' <summary>
    ''' Holds the last error text; a successful modify or remove does not clear it.
    ''' </summary>
    Private  mstrMessages As String
    Private  mhd As HearingDispositionDataSet

#Region "Public Subs/Functions"

    Public  Sub New(ByVal ConnectionString As String, ByVal user_name As String, ByVal timeout As Short)
        m_ConnectionString = ConnectionString
        mhd = New HearingDispositionDataSet(m_ConnectionString)
        mhd.SetSessionVariables(user_name, timeout)
        mstrMessages = ""
    End Sub

    Default  Public ReadOnly Property HearingDispositionHistory(ByVal BabyID As Guid) As System.Data.DataSet
        Get
            ' Clearing first leaves only the requested baby's rows in the dataset.
            mhd.Clear()
            mhd.Fill(Hash("baby_id", BabyID), New String() {"Hearing_Disposition"})
            ' Added once per dataset; shows the first ten characters of the confirmed, else
            ' evaluated, else change date, then each description cut to 25 characters ("... " when
            ' longer, "[blank]" when null), and " (Conf.)" when Confirmed is "Yes".
            If Not mhd.Tables("Hearing_Disposition").Columns.Contains("mc_display") Then _
                 mhd.Tables("Hearing_Disposition").Columns.Add(New DataColumn("mc_display", _
                 Type.GetType("System.String"), "substring(convert(isnull(isnull(date_confirmed,isnull(date_evaluated,change_datetime)),''),'System.String'),1,10) + ' ' + substring(isnull(Disposition_Type_description,'[blank]'),1,25) + iif(len(Disposition_Type_description)>25,'... ',' ')+ substring(isnull(Degree_of_Loss_description,'[blank]'),1,25)+ iif(len(Degree_of_Loss_description)>25,'... ',' ')+ iif(Confirmed='Yes',' (Conf.)','')"))
            Return mhd
        End Get
    End Property

    Public  Function GetMostConclusiveDataSource(ByVal like_ear As String) As DataTable
        Dim table As DataTable
        Dim rows() As DataRow
        Dim i As Short
        If mhd Is Nothing Then Return New DataTable
        ' Works on a copy so the loaded rows stay intact; rows whose ear does not start with
        ' like_ear are removed, so "L" keeps only ears beginning with L.
        table = mhd.Tables("Hearing_Disposition").Copy
        rows = table.Select("ear not like '" + like_ear + "*'", "change_datetime")
        For i = 0 To rows.Length - 1
            table.Rows.Remove(rows(i))
        Next i
        Return table
    End Function

    Public  Function CanAutoSave() As Boolean
        If mhd Is Nothing Then Return True
        ' True while each of the L, R and S groups has at most one record; two left rows give
        ' False.
        If GetMostConclusiveDataSource("L").Rows.Count <= 1 And GetMostConclusiveDataSource("R").Rows.Count <= 1 And GetMostConclusiveDataSource("S").Rows.Count <= 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public ReadOnly Property HearingDisposition(ByVal Id As Guid) As DataRow
        Get
            Dim rows() As DataRow
            Try
                rows = mhd.Hearing_Disposition.Select("id = '" + Id.ToString + "'")
                If rows.Length = 1 Then
                    mstrMessages = ""
                    Return rows(0)
                Else
                    mstrMessages = "Could not find row "
                    Return Nothing
                End If
            Catch e As Exception
                mstrMessages = "Could not find row " + e.Message
                Return Nothing
            End Try
        End Get
    End Property

    Public  Function CreateHearingDisposition(ByVal ParamArray Values() As Object) As Guid
        Dim ht As Hashtable
        Dim newGuid As Guid
        Try
            newGuid = BaseDataSet.GetNextGuid(m_ConnectionString)
            ht = Hash(Values)
            ' The values must include configuration_of_loss and date_evaluated, or the Equals call
            ' fails and the error goes to Messages.
            PrepareValuesForSave(ht)
            ' Added after the caller's values, so an id passed in Values makes Add throw and the
            ' method return Guid.Empty.
            ht.Add("id", newGuid)
            mhd.AddRow("Hearing_Disposition", ht)
            mhd.Update(New String() {"Hearing_Disposition"})
            mstrMessages = ""
            Return newGuid
        Catch e As Exception
            mstrMessages = e.Message
            Return Guid.Empty
        End Try
    End Function

    Private  Sub PrepareValuesForSave(ByRef h As Hashtable)
        ' The empty Guid and 1/1/1900 mark "no value" and are stored as database nulls.
        If h("configuration_of_loss").Equals(Guid.Empty) Then h("configuration_of_loss") = System.DBNull.Value
        If h("date_evaluated").Equals(#1/1/1900#) Then h("date_evaluated") = System.DBNull.Value
    End Sub

    Public  Function ModifyHearingDisposition(ByVal ID As Guid, ByVal ParamArray Values() As Object) As Boolean
        Dim ht As Hashtable
        Try
            ht = Hash(Values)
            PrepareValuesForSave(ht)
            mhd.ModifyRow(ID, "Hearing_Disposition", ht)
            mhd.Update(New String() {"Hearing_Disposition"})
            Return True
        Catch e As Exception
            mstrMessages = e.Message
            Return False
        End Try
    End Function

    Public  Function RemoveHearingDisposition(ByVal ID As Guid, ByRef HTBLMcrs As MostConclusiveResults) As Boolean
        Try
            ' The flag is set before the delete runs, so it stays set even if the delete fails.
            If ID = HTBLMcrs.SelectedDispositionLeftID Or ID = HTBLMcrs.SelectedDispositionRightID Or ID = HTBLMcrs.SelectedDispositionSoundFieldID Then
                HTBLMcrs.MCRWasDeleted = True
            End If
            mhd.DeleteRow(ID, "Hearing_Disposition")
            mhd.Update(New String() {"Hearing_Disposition"})
            Return True
        Catch e As Exception
            mstrMessages = e.Message
            Return False
        End Try
    End Function

#End Region

#Region "Public Properties"

    Public  ReadOnly Property Messages() As String
        Get
            Return mstrMessages
        End Get
    End Property

#End Region

#End Region

End Class
