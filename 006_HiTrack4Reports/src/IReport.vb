' Base class for the reports. It holds a connection string, two command timeouts, a protocol id, a
' facility id and the list of filters a user can choose from. SetUpCriteria must run before
' FilterElementCount or the default indexer is read, because that call creates the filter
' collection. It adds a fixed set of filters from ReportFilterElement, then one filter per custom
' field loaded through the business layer, and finally records the facility. Derived reports must
' supply SetExplanationText and can override Run, getReportDDL and ReportName, whose defaults here
' return an empty DataSet or an empty name.
Imports HiTrack_4_Reports.Reports


<CLSCompliant(True)> Public MustInherit Class IReport

    ''' <summary>
    ''' Passed to the custom-field lookup inside SetUpCriteria, so ShortCommandTimeout has to be set
    ''' before that call or the default 0 is what gets passed.
    ''' </summary>
    Private mintShortCommandTimeout As Int16
    ''' <summary>
    ''' Read and written only through LongCommandTimeout within this class.
    ''' </summary>
    Private mintLongCommandTimeout As Int16
    Dim m_ConnectionString As String
    ''' <summary>
    ''' A VB Collection, so items are 1-based; it stays Nothing until SetUpCriteria creates it.
    ''' </summary>
    Dim m_FilterCriteria As Collection
    Dim m_protocol As Guid
    Dim m_facility As Guid

    ''' <summary>
    ''' Every report is made for one database: the connection string its queries and filter lists use.
    ''' </summary>
    Protected Sub New(ByVal ConnectionString As String)
        m_ConnectionString = ConnectionString
    End Sub

    ''' <summary>
    ''' Each derived report fills the given Crystal Reports section with its own explanation text.
    ''' </summary>
    MustOverride Sub SetExplanationText(ByRef ExplanationSection As CrystalDecisions.CrystalReports.Engine.Section)
    ''' <summary>
    ''' Counts both the fixed filters and the custom-field filters; reading it before SetUpCriteria
    ''' hits a Nothing collection and throws.
    ''' </summary>
    Public ReadOnly Property FilterElementCount() As Long
        Get
            Return m_FilterCriteria.Count
        End Get
    End Property


    ''' <summary>
    ''' Maps a zero-based index onto the 1-based Collection: FilterElement(0) reads item 1, the
    ''' inpatient result filter. With the 25 fixed filters, index 25 is the first custom field.
    ''' </summary>
    Default Public ReadOnly Property FilterElement(ByVal Index As Long) As FilterElement
        Get
            Return m_FilterCriteria.Item(Index + 1)
        End Get
    End Property

    Public ReadOnly Property ConnectionString() As String
        Get
            Return m_ConnectionString

        End Get

    End Property

    Public Overridable ReadOnly Property ReportName() As String
        Get
            Return ""
        End Get
    End Property

    Public Property ProtocolID() As Guid
        Get
            Return Me.m_protocol
        End Get
        Set(ByVal Value As Guid)
            Me.m_protocol = Value
        End Set
    End Property

    ''' <summary>
    ''' In this class the value changes only when SetUpCriteria stores its facility_id argument.
    ''' </summary>
    Public Overridable ReadOnly Property FacilityID() As Guid
        Get
            Return Me.m_facility
        End Get
    End Property

    ''' <summary>
    ''' doc_dataset is handed straight to the physician filter as its choice list, so it may be
    ''' Nothing or else must hold a PCP table with FullName and id columns.
    ''' </summary>
    Public Sub SetUpCriteria(ByVal facility_id As Guid, ByVal user_id As Guid, Optional ByVal doc_dataset As DataSet = Nothing)
        Dim row As DataRow
        Dim objectPossibleValue As String
        Dim i As Integer

        ' A fresh collection on each call, so calling again replaces the filters instead of
        ' appending duplicates.
        m_FilterCriteria = New Collection
        ' The order of these Adds fixes the indexes seen through FilterElement, so inserting or
        ' moving one shifts every later index, including all the custom fields.
        m_FilterCriteria.Add(ReportFilterElement.inp_result_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.outp_result_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.state_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.EHDIStage_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.Gender_element)
        m_FilterCriteria.Add(ReportFilterElement.birth_weight_element)
        m_FilterCriteria.Add(ReportFilterElement.physician_element(m_ConnectionString, facility_id, doc_dataset))
        m_FilterCriteria.Add(ReportFilterElement.risk_indicator_element(m_ConnectionString, facility_id))
        m_FilterCriteria.Add(ReportFilterElement.baby_birthdate_element)
        m_FilterCriteria.Add(ReportFilterElement.inp_date_element)
        m_FilterCriteria.Add(ReportFilterElement.outp_date_element)
        m_FilterCriteria.Add(ReportFilterElement.enter_date_element)
        m_FilterCriteria.Add(ReportFilterElement.birth_facility_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.nursery_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.brn_element)
        m_FilterCriteria.Add(ReportFilterElement.resp_facility_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.baby_notes_element)
        m_FilterCriteria.Add(ReportFilterElement.others_risk_element)
        m_FilterCriteria.Add(ReportFilterElement.baby_basket_element)
        m_FilterCriteria.Add(ReportFilterElement.eval_result_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.EI_result_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.PC_name_element)
        m_FilterCriteria.Add(ReportFilterElement.Vision_result_element(m_ConnectionString))
        m_FilterCriteria.Add(ReportFilterElement.cdc_initial_dx_element)
        m_FilterCriteria.Add(ReportFilterElement.Lab_Result_element(m_ConnectionString))

        'Get the list of custom fields (name and possible values).
        Dim objectPropertyNameBL As New HiTrack_4.BusinessLayer.ObjectPropertyName(m_ConnectionString, user_id.ToString, mintShortCommandTimeout)
        Dim objectPropertyDataTable As DataTable
        objectPropertyDataTable = objectPropertyNameBL.GetObjectPropertyNameList()

        ' The filter "1=1" matches every row; the call is there only to return the rows sorted by
        ' list_order.
        Dim objectPropertyRows As DataRow() = objectPropertyDataTable.Select("1=1", "list_order ASC")

        For i = 0 To objectPropertyRows.Length - 1
            row = objectPropertyRows(i)
            ' A null possible_values becomes an empty string, which makes
            ' custom_field_category_element build a free-text filter rather than a choice list.
            objectPossibleValue = CStr(IIf(row.Item("possible_values") Is DBNull.Value, String.Empty, row.Item("possible_values").ToString))
            ' The display name gets a suffix, so a description of "Eye Color" shows as "Eye Color
            ' - Custom Field"; the code column has to hold a Guid for CType to succeed.
            Me.m_FilterCriteria.Add(ReportFilterElement.custom_field_category_element(row.Item("description").ToString & " - Custom Field", CType(row.Item("code"), System.Guid), objectPossibleValue))
        Next

        ' Stored only after every filter has been built, so if a lookup throws, FacilityID keeps
        ' its earlier value.
        m_facility = facility_id

    End Sub

    ''' <summary>
    ''' The default returns an empty DataSet with no tables; a report produces data only by
    ''' overriding this.
    ''' </summary>
    Overridable Function Run(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal isMCROnly As String, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As DataSet, ByVal dsAdvCriteria As DataSet) As DataSet

        Dim dsReport As New DataSet
        Return dsReport

    End Function

    ''' <summary>
    ''' The default returns an empty DataSet; overriding reports supply their own lists.
    ''' </summary>
    Overridable Function getReportDDL() As DataSet
        Dim dsReportDDL As New DataSet
        Return dsReportDDL

    End Function

    ''' <summary>
    ''' Int16 limits the value to at most 32767.
    ''' </summary>
    Public Overridable Property ShortCommandTimeout() As Int16
        Get
            Return mintShortCommandTimeout
        End Get
        Set(ByVal Value As Int16)
            mintShortCommandTimeout = Value
        End Set
    End Property

    Public Overridable Property LongCommandTimeout() As Int16
        Get
            Return mintLongCommandTimeout
        End Get
        Set(ByVal Value As Int16)
            mintLongCommandTimeout = Value
        End Set
    End Property


End Class
