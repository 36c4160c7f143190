Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' One ear of a diagnostic ABR test in its pop-up: the ear, stage, audiologist and stimulus, conduction. The host page reads
''' the choices and saves them through EventTestFreq. Changing the audiologist or stage raises an
''' event so the host can copy it to the other ear.
''' </summary>
Public Class DxABREntryCtl
    Inherits System.Web.UI.UserControl

    Public Event AudiologistChanged(ByVal guidAudID As Guid)
    Public Event StageChanged(ByVal strStageID As String)

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IsPostBack Then SetupUI()
    End Sub

    Private Sub SetupUI()
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then Exit Sub
        Dim etf As New EventTestFreq(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        Dim ddl As DataSet = etf.getDxTestDDL(sc.Baby.ResponsibleFacility.Id, sc.Baby.ProtocolState.StateId, sc.Baby.ProtocolUsed.Id)

        ddlEar.Items.Clear()
        ddlEar.Items.Add(New ListItem("Left", "L"))
        ddlEar.Items.Add(New ListItem("Right", "R"))
        ddlEar.Items.Add(New ListItem("[Blank]", "Blank"))
        BindList(ddlStage, ddl.Tables("EHDI_Stage"), "description", "code")
        FixedList(ddlConduction, "Air", "Bone", "Soundfield")
        FixedList(ddlStimulus, "Click", "Tone Burst")
        For Each f As FrequencyEntryCtl In FrequencyCollection()
            f.BindDDL(ddl.Tables("Response_Type"))
        Next
        Dim fac As New Facility(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        BindList(lckAudiologist, fac.PersonKnownToFacilityBySystemUseType(sc.Facility.Id, New Guid(StaticData.SystemUseType.Audiologist)).Tables(0), "FullName", "id")
    End Sub

    ''' <summary>Fills ddl from table with a blank first entry whose value is Guid.Empty.</summary>
    Private Shared Sub BindList(ByVal ddl As DropDownList, ByVal table As DataTable, ByVal text_field As String, ByVal value_field As String)
        ddl.Items.Clear()
        ddl.Items.Add(New ListItem(String.Empty, Guid.Empty.ToString))
        If table Is Nothing Then Exit Sub
        For Each r As DataRow In table.Rows
            ddl.Items.Add(New ListItem(r(text_field).ToString, r(value_field).ToString))
        Next
    End Sub

    Private Shared Sub FixedList(ByVal ddl As DropDownList, ByVal ParamArray values() As String)
        ddl.Items.Clear()
        ddl.Items.Add(New ListItem(String.Empty, String.Empty))
        For Each v As String In values
            ' valued by the letter the test stores (A, B, S; C, T)
            ddl.Items.Add(New ListItem(v, v.Substring(0, 1)))
        Next
    End Sub

    ''' <summary>Selects the item whose value matches (case aside); leaves the selection alone when none does.</summary>
    Private Shared Sub SelectValue(ByVal ddl As DropDownList, ByVal value As String)
        For i As Integer = 0 To ddl.Items.Count - 1
            If String.Compare(ddl.Items(i).Value, value, True) = 0 Then
                ddl.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>The row's value in column as text; empty when the row has no such column.</summary>
    Private Shared Function Col(ByVal dr As DataRow, ByVal column As String) As String
        If Not dr.Table.Columns.Contains(column) Then Return String.Empty
        Return dr(column).ToString
    End Function

    ''' <summary>Shows a stored test: dr is a row of the baby's test list.</summary>
    Public Sub Bind(ByVal dr As DataRow)
        SelectValue(ddlEar, Col(dr, "ear"))
        SelectValue(ddlStage, Col(dr, "stage_code"))
        SelectValue(ddlConduction, Col(dr, "conduction"))
        SelectValue(ddlStimulus, Col(dr, "click_vs_tone"))
        If Not IsDBNull(dr("screener_id")) AndAlso lckAudiologist.Items.FindByValue(dr("screener_id").ToString) Is Nothing Then
            ' A tester who is no longer an audiologist of the facility stays on the stored test.
            lckAudiologist.Items.Add(New ListItem(dr("Tester_FullName").ToString, dr("screener_id").ToString))
        End If
        SelectValue(lckAudiologist, Col(dr, "screener_id"))
        pnlData.Enabled = ddlEar.SelectedValue <> "Blank"
        ' Stored measurements of this test fill the slot of their frequency (or of their type for
        ' the slots without one).
        Dim stored As DataTable = CType(Session("FrequencyMeasurementListForBaby"), DataTable)
        If stored Is Nothing Then Exit Sub
        Dim slots As Collection = FrequencyCollection()
        For Each m As DataRow In stored.Select("test_id = '" & dr("test_id").ToString & "'")
            Dim i As Integer = FrequencySlot(m)
            If i < 0 Then Continue For
            Dim level As String = String.Empty
            If Not IsDBNull(m("db_level")) AndAlso CInt(m("db_level")) <> -999 Then level = m("db_level").ToString
            CType(slots(i + 1), FrequencyEntryCtl).Bind(level, m("db_level_qualifier").ToString, m("masked").ToString = "Y")
        Next
    End Sub

    ''' <summary>True when nothing but the ear has been chosen.</summary>
    Public Function IsEmpty() As Boolean
        If lckAudiologist.SelectedIndex > 0 OrElse ddlStage.SelectedIndex > 0 OrElse ddlStimulus.SelectedIndex > 0 OrElse ddlConduction.SelectedIndex > 0 Then Return False
        For Each f As FrequencyEntryCtl In FrequencyCollection()
            If Not f.IsEmpty Then Return False
        Next
        Return True
    End Function

    ''' <summary>False with the reasons in Message when a started entry lacks a required choice.</summary>
    Public Function IsReadyToSave(ByRef Message As String) As Boolean
        Message = String.Empty
        If IsEmpty() Then Return True
        If lckAudiologist.SelectedIndex <= 0 Then Message &= "\nAudiologist must be selected!"
        If ddlStage.SelectedIndex <= 0 Then Message &= "\nTest Stage must be selected!"
        For Each f As FrequencyEntryCtl In FrequencyCollection()
            Dim m As String = String.Empty
            If Not f.IsReadyToSave(m) Then Message &= "\n" & m.Trim
        Next
        Return Message = String.Empty
    End Function

    ''' <summary>The frequency entries in the order the host saves them.</summary>
    Public Function FrequencyCollection() As Collection
        Dim c As New Collection
        c.Add(freq250)
        c.Add(freq500)
        c.Add(freq1000)
        c.Add(freq2000)
        c.Add(freq4000)
        c.Add(freqClick)
        Return c
    End Function

    ''' <summary>Position in FrequencyCollection of a stored measurement, or -1.</summary>
    Private Shared Function FrequencySlot(ByVal m As DataRow) As Integer
        Dim key As String
        If IsDBNull(m("frequency")) OrElse CInt(m("frequency")) = -999 Then
            key = m("frequency_type").ToString
        Else
            key = m("frequency").ToString
        End If
        Select Case key
            Case "250"
                Return 0
            Case "500"
                Return 1
            Case "1000"
                Return 2
            Case "2000"
                Return 3
            Case "4000"
                Return 4
            Case "W"
                Return 5
        End Select
        Return -1
    End Function

    Public Property ddlEar_SelectedValue() As String
        Get
            Return ddlEar.SelectedValue
        End Get
        Set(ByVal Value As String)
            SelectValue(ddlEar, Value)
        End Set
    End Property

    Public ReadOnly Property ddlEar_Text() As String
        Get
            If ddlEar.SelectedItem Is Nothing Then Return String.Empty
            Return ddlEar.SelectedItem.Text
        End Get
    End Property

    Public Property ddlStage_SelectedValue() As String
        Get
            Return ddlStage.SelectedValue
        End Get
        Set(ByVal Value As String)
            SelectValue(ddlStage, Value)
        End Set
    End Property

    Public ReadOnly Property ddlStage_Text() As String
        Get
            If ddlStage.SelectedItem Is Nothing Then Return String.Empty
            Return ddlStage.SelectedItem.Text
        End Get
    End Property

    Public Property ddlStimulus_SelectedValue() As String
        Get
            Return ddlStimulus.SelectedValue
        End Get
        Set(ByVal Value As String)
            SelectValue(ddlStimulus, Value)
        End Set
    End Property

    Public ReadOnly Property ddlStimulus_Text() As String
        Get
            If ddlStimulus.SelectedItem Is Nothing Then Return String.Empty
            Return ddlStimulus.SelectedItem.Text
        End Get
    End Property

    Public Property ddlConduction_SelectedValue() As String
        Get
            Return ddlConduction.SelectedValue
        End Get
        Set(ByVal Value As String)
            SelectValue(ddlConduction, Value)
        End Set
    End Property

    Public ReadOnly Property ddlConduction_Text() As String
        Get
            If ddlConduction.SelectedItem Is Nothing Then Return String.Empty
            Return ddlConduction.SelectedItem.Text
        End Get
    End Property

    Public Property lckAudiologist_SelectedValue() As Guid
        Get
            If lckAudiologist.SelectedIndex <= 0 Then Return Guid.Empty
            Return New Guid(lckAudiologist.SelectedValue)
        End Get
        Set(ByVal Value As Guid)
            SelectValue(lckAudiologist, Value.ToString)
        End Set
    End Property

    Public ReadOnly Property lckAudiologist_Text() As String
        Get
            If lckAudiologist.SelectedIndex <= 0 Then Return String.Empty
            Return lckAudiologist.SelectedItem.Text
        End Get
    End Property

    Public ReadOnly Property lckAudiologist_Enabled() As Boolean
        Get
            Return lckAudiologist.Enabled
        End Get
    End Property

    Public ReadOnly Property ddlStage_Enabled() As Boolean
        Get
            Return ddlStage.Enabled
        End Get
    End Property

    Private Sub ddlEar_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlEar.SelectedIndexChanged
        ' A blank ear takes no entry.
        pnlData.Enabled = ddlEar.SelectedValue <> "Blank"
    End Sub

    Private Sub lckAudiologist_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lckAudiologist.SelectedIndexChanged
        RaiseEvent AudiologistChanged(lckAudiologist_SelectedValue)
    End Sub

    Private Sub ddlStage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlStage.SelectedIndexChanged
        RaiseEvent StageChanged(ddlStage.SelectedValue)
    End Sub
End Class
End Namespace
