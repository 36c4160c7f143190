Imports HiTrack_4.BusinessLayer


Namespace Controls

Partial Public Class FacilityAssignment
    Inherits System.Web.UI.UserControl

    Protected WithEvents lstFacilities As Global.System.Web.UI.WebControls.CheckBoxList

    Private dsFacility As DataSet

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Put user code to initialize the page here

        If Not Page.IsPostBack Then
            ' Bind on first load only. On postback the list is restored from view state, and
            ' rebinding would drop the user's ticks. dsFacility stays Nothing on postback.
            BindFacilityList()
        End If
    End Sub


    Private Sub BindFacilityList()
        Dim oAF As BusinessLayer.Facility = _
            CType(Common.GetBLObject("Facility", Session, _
            Common.ConnectionString), BusinessLayer.Facility)
        dsFacility = oAF.FacilityList
        ' Add facility groups
        Dim dsTemp As DataSet = oAF.FacilityGroup
        Dim row As DataRow
        Dim new_row As DataRow
        For Each row In dsTemp.Tables(0).Rows
            new_row = dsFacility.Tables(0).NewRow
            ' The asterisk is what tells a facility group apart from a facility in the list. Both
            ' kinds share the same id value field.
            new_row.Item("party_name") = "*" & row("description")
            new_row.Item("id") = row("id")
            dsFacility.Tables(0).Rows.Add(new_row)
        Next

        With lstFacilities
            .DataSource = dsFacility
            ' Groups were added to Tables(0), so they only show up if Tables(0) is the table named
            ' "Facility".
            .DataMember = "Facility"
            .DataTextField = "party_name"
            .DataValueField = "id"
            .DataBind()
        End With
    End Sub

    Public Sub SetFacilityAssignment(ByVal facility_id As Guid, ByVal value As Boolean)
        Dim i As Integer

        Dim s As String = facility_id.ToString()
        For i = 0 To lstFacilities.Items.Count - 1
            ' Matching is by text, so the bound id must equal Guid.ToString's lowercase hyphenated
            ' form. Every matching item is set, not just the first.
            If lstFacilities.Items(i).Value = s Then
                lstFacilities.Items(i).Selected = value
            End If
        Next
    End Sub

    ''' <summary>
    ''' An empty list gives False.
    ''' </summary>
    Public Function AtLeastOneFacilitySelected() As Boolean
        Dim i As Integer
        For i = 0 To lstFacilities.Items.Count - 1
            If lstFacilities.Items(i).Selected Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function LoadFacilityAssignmentForParty(ByVal party_id As Guid) As Boolean
        Dim dtFac As DataTable

        Dim oMP As MedicalPersons = _
            CType(Common.GetBLObject("MedicalPersons", Session), MedicalPersons)
        dtFac = oMP.KnownToFacilities(party_id)

        Dim i As Integer
        For i = 0 To lstFacilities.Items.Count - 1
            ' searching for a filter that would make the data view return 1 and only 1
            ' row for any given id
            If dtFac.Select("facility_id='" & lstFacilities.Items(i).Value & "'").Length > 0 Then
                lstFacilities.Items(i).Selected = True
            Else
                lstFacilities.Items(i).Selected = False
            End If
        Next
        Return True
    End Function

    Public Function DuplicateAltIDExistsAtSelectedFacilities(ByVal party_id As System.Guid, _
        ByVal system_use_type As Guid, _
            ByVal htFields As Hashtable, ByRef existing_info As String) As Boolean
        Dim mp As MedicalPersons = _
            CType(Common.GetBLObject("MedicalPersons", Session), MedicalPersons)
        If mp Is Nothing Then
            Throw New Exception("Person info not set for facilitiy assignmen!")
        End If

        ' A missing key or a DBNull field becomes an empty string.
        Dim alt_id As String = PrepareString(htFields("alt_id"))
        Dim last_name As String = PrepareString(htFields("last_name"))
        Dim first_name As String = PrepareString(htFields("first_name"))
        Dim organization As String = PrepareString(htFields("organization"))
        Dim party_name As String = PrepareString(htFields("party_name"))

        Dim ex_info As String = String.Empty
        If mp.AltIDExistsForAnotherPerson(alt_id, system_use_type, _
                    CheckedValues(), party_id, first_name, _
                    last_name, organization, party_name, ex_info) Then
            ' existing_info is only written when a duplicate is found. Otherwise the caller's
            ' value is left as it was.
            existing_info = ex_info
            Return True
        End If
        Return False
    End Function

    Private Function PrepareString(ByVal o As Object) As String
        If o Is Nothing OrElse o.Equals(DBNull.Value) Then
            Return String.Empty
        End If
        Return o.ToString()
    End Function

    ''' <summary>
    ''' Makes the party known to the ticked facilities and groups and removes an existing party
    ''' from the unticked ones. Failures come as exceptions from the business layer.
    ''' </summary>
    Public Function SaveFacilityAssignmentForParty(ByVal party_id As Guid, ByVal is_new As Boolean, ByVal current_facility_id As Guid) As Boolean
        Dim mp As MedicalPersons = CType(Common.GetBLObject("MedicalPersons", Session), MedicalPersons)
        If mp Is Nothing Then
            Throw New Exception("Person info not set for facilitiy assignmen!")
        End If
        If Not is_new Then
            ' A party is removed from a facility only while known to another, so the ticked ones
            ' are added first; they are added again after, so the ticked set is what remains.
            mp.AddPersonKnownToFacilities(party_id, CheckedValues(), Guid.Empty, CType(Session("sessionContext"), SessionContext).User.Name)
            mp.RemoveFromFacilities(party_id, ListValues(False))
        End If
        mp.AddPersonKnownToFacilities(party_id, CheckedValues(), Guid.Empty, CType(Session("sessionContext"), SessionContext).User.Name)
        Return True
    End Function

    ''' <summary>The ids of the ticked facilities and groups.</summary>
    Public Function CheckedValues() As Guid()
        Return ListValues(True)
    End Function

    Private Function ListValues(ByVal selected As Boolean) As Guid()
        Dim ids As New List(Of Guid)
        For i As Integer = 0 To lstFacilities.Items.Count - 1
            If lstFacilities.Items(i).Selected = selected Then ids.Add(New Guid(lstFacilities.Items(i).Value))
        Next
        Return ids.ToArray()
    End Function

    Private Function IsSelected(ByVal facility_id As Guid) As Boolean
        Dim i As Integer
        For i = 0 To lstFacilities.Items.Count - 1
            If lstFacilities.Items(i).Value = facility_id.ToString() AndAlso _
                    lstFacilities.Items(i).Selected Then

                Return True
            End If
        Next

        Return False
    End Function
End Class
End Namespace
