' Serves XML replies for listing, filtering, checking and merging system items (people, parties,
' facilities) based on a comma-separated 'petition' query value whose first part picks the action.
' The 'L' action fetches the full list and caches it in session under fix_uc_list. The 'F', 'U'
' and 'R' actions do nothing unless that cache exists. 'R' also needs a number kept in session
' under fix_uc_auth, and GetNewAuth replaces that number after each completed replace. Exceptions
' thrown inside an action come back as an error element instead of a server error page.
Imports HiTrack_4.BusinessLayer

Public Class FixUC
    Inherits System.Web.UI.Page

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#Region " Web Form Designer Generated Code "


    ''' <summary>
    ''' The client sends the fix_uc_auth number plus this value (30*10+18 = 318), and the 'R' action
    ''' subtracts it before comparing, so a stored 1000 must arrive as 1318.
    ''' </summary>
    Const offset As Int16 = 30 * 10 + 18
#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        'Put user code to initialize the page here
        If sessionContext Is Nothing Then
            ' Passing True ends the response here, so nothing below runs for a missing or
            ' logged-out session; only the msg value differs between the two cases.
            Response.Redirect("Login.aspx?msg=to&from=FixUC", True)
        ElseIf Not sessionContext.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=FixUC", True)
        End If


        ' Both roles are required: lacking either Tools or Advanced Tools produces the error
        ' reply.
        If Not authorized(sessionContext.User, New String() {"Tools"}) OrElse _
           Not authorized(sessionContext.User, New String() {"Advanced Tools"}) Then

            Response.ContentType = "text/xml"
            Response.Write(CreateMessageXml("error", "Invalid request"))

            Exit Sub
        End If


        ' The parts are positional and untrimmed, e.g. 'F,<type guid>,<merge view>', 'U,<item
        ' id>,<merge view>' or 'R,<old id>,<new id>,<party name>,<true|false>,<auth+offset>,<merge
        ' view>'.
        Dim parameter_parts As String() = Request.QueryString("petition").Split(","c)

        Try
            Select Case parameter_parts(0)
                Case "L" 'a listing of bad items was requested

                    Dim mpObj As MedicalPersons

                    mpObj = CType(GetBLObject("MedicalPersons", Session), MedicalPersons)

                    ' Cleared first so that a failed or empty fetch leaves no stale list for F, U
                    ' and R to act on.
                    Session("fix_uc_list") = Nothing

                    Dim ds As DataSet = mpObj.SystemItemList(sessionContext.Facility.Id, sessionContext.User.Id, False, sessionContext.Facility.InstanceRepresentsAGroup, 0)

                    If Not ds Is Nothing AndAlso Not ds.Tables("SPL") Is Nothing Then
                        ' The cache keeps every row; only the copy sent to the client loses the
                        ' rows matching EXCLUDE_GENERATED_ROW_FILTER.
                        Session("fix_uc_list") = ds

                        Dim authtrimmed_ds As DataSet = ds.Copy
                        RemoveRows(authtrimmed_ds.Tables("SPL"), mpObj.EXCLUDE_GENERATED_ROW_FILTER)

                        ' A blank namespace keeps WriteXml from adding an xmlns attribute to the
                        ' root element.
                        authtrimmed_ds.Namespace = ""
                        Response.ContentType = "text/xml"
                        Response.Write("<?xml version='1.0' ?>")
                        ' RemoveRows only marks rows Deleted, and WriteXml in its default mode
                        ' writes current rows, so the removed rows do not appear in the output.
                        authtrimmed_ds.WriteXml(Response.OutputStream)
                    End If

                Case "F" 'a filtered list of bad items was requested

                    ' With any part count other than three, or no cached list, nothing is written.
                    If parameter_parts.Length = 3 AndAlso Not Session("fix_uc_list") Is Nothing Then

                        Dim mpObj As MedicalPersons

                        mpObj = CType(GetBLObject("MedicalPersons", Session), MedicalPersons)

                        Dim ds As DataSet = Session("fix_uc_list")
                        Dim merge_view As Int16 = CShort(parameter_parts(2))

                        Dim type_id As System.Guid
                        ' An empty type part leaves type_id as Guid.Empty, and that value is
                        ' passed unchanged to SystemUseTypeFilter.
                        If Not parameter_parts(1).Equals(String.Empty) Then type_id = New System.Guid(parameter_parts(1))


                        ' Works on a copy so the session cache stays complete for later F
                        ' requests.
                        Dim filtered_ds As DataSet = ds.Copy
                        ' Rows are dropped when they don't match the type filter, are generated,
                        ' have no party name, or (outside the facility view) come from the
                        ' Facility table.
                        RemoveRows(filtered_ds.Tables(0), "not " & mpObj.SystemUseTypeFilter(type_id, merge_view))
                        RemoveRows(filtered_ds.Tables(0), mpObj.GENERATED_ROW_FILTER)
                        RemoveRows(filtered_ds.Tables(0), "party_name is null or len(party_name)=0")
                        If merge_view <> Merger.MergeViews.Facility Then RemoveRows(filtered_ds.Tables(0), "Tablename='Facility'")
                        ' Columns.Remove throws if a column is absent, and the catch below turns
                        ' that into an error reply.
                        filtered_ds.Tables(0).Columns.Remove("alt_id")
                        filtered_ds.Tables(0).Columns.Remove("use_type_desc")
                        filtered_ds.Tables(0).Columns.Remove("system_use_type")
                        filtered_ds.Tables(0).Columns.Remove("view_id")
                        filtered_ds.Tables(0).Columns.Remove("tablename")
                        filtered_ds.Namespace = ""
                        Response.ContentType = "text/xml"
                        Response.Write("<?xml version='1.0' ?>")
                        filtered_ds.WriteXml(Response.OutputStream)

                    End If

                Case "U"

                    Dim mpObj As MedicalPersons
                    mpObj = CType(GetBLObject("MedicalPersons", Session), MedicalPersons)

                    If parameter_parts.Length = 3 AndAlso Not Session("fix_uc_list") Is Nothing Then

                        Dim system_use_id As New System.Guid(parameter_parts(1))
                        Dim merge_view As Int16 = CShort(parameter_parts(2))
                        Dim message As String = ""
                        Dim alsomessage As String = ""
                        Dim [shared] As Boolean = False
                        Dim shared_where As String = ""

                        Response.ContentType = "text/xml"

                        ' In the facility view, the facility the session currently uses is refused
                        ' rather than checked.
                        If merge_view = Merger.MergeViews.Facility AndAlso system_use_id.Equals(sessionContext.Facility.Id) Then
                            Response.Write(CreateMessageXml("error", "This item cannot be changed because it is the current facility. Please change the current facility to resolve this item."))
                        Else

                            ' Sharing with other facilities is looked up only for the system person
                            ' view (physicians, audiologists and other medical people), and is
                            ' reported only when the item is in use.
                            If merge_view = Merger.MergeViews.System_Person Then
                                [shared] = mpObj.SystemPersonKnownToOtherFacilities(system_use_id, sessionContext.Facility.Id, sessionContext.Facility.InstanceRepresentsAGroup, shared_where)
                            End If

                            ' Whatever text this call leaves in message is sent as 'eluso', with
                            ' the sharing list appended when one was found; 'sola' means the item
                            ' is unused.
                            If mpObj.SystemItemIsBeingUsed(system_use_id, merge_view, message, True) Then
                                If ([shared]) Then message = message & " WARNING: Also known to:" & shared_where
                                Response.Write(CreateMessageXml("eluso", message))
                            Else
                                Response.Write(CreateMessageXml("sola", "This record is not being used and may be deleted."))
                            End If
                        End If

                    End If

                Case "R"

                    ' Needs seven parts, the cached list and a stored auth number; otherwise
                    ' nothing is written.
                    If parameter_parts.Length = 7 AndAlso Not Session("fix_uc_list") Is Nothing And Not Session("fix_uc_auth") Is Nothing Then
                        ' Part 5 minus offset must equal the stored number, e.g. stored 5000 needs
                        ' '5318'. A mismatch, or a non-numeric part that CInt cannot convert, is
                        ' answered through the catch.
                        If CInt(Session("fix_uc_auth")) <> (CInt(parameter_parts(5)) - offset) Then
                            Throw New Exception("Unauthorized")
                        End If


                        Dim merge_view As Int16
                        Dim id_to_be_changed As System.Guid, with_id_same_as As System.Guid
                        Dim party_name As String

                        merge_view = CType(parameter_parts(6), Int16)
                        id_to_be_changed = New System.Guid(parameter_parts(1))
                        with_id_same_as = New System.Guid(parameter_parts(2))
                        party_name = parameter_parts(3)
                        Dim also_change_demographic As Boolean
                        ' Only the exact lowercase 'true' turns on the demographic change.
                        If parameter_parts(4) = "true" Then
                            also_change_demographic = True
                        Else
                            also_change_demographic = False
                        End If
                        Dim mpObj As MedicalPersons
                        mpObj = CType(GetBLObject("MedicalPersons", Session), MedicalPersons)
                        Dim num As Long
                        num = mpObj.ReplaceItem(id_to_be_changed, with_id_same_as, also_change_demographic, merge_view, party_name)

                        ' Issued only after ReplaceItem returns, so a completed replace cannot be
                        ' repeated with the same part 5.
                        GetNewAuth()

                        ' A facility that was merged away is removed from the session context.
                        If merge_view = Merger.MergeViews.Facility Then sessionContext.RemoveFacility(id_to_be_changed)

                        If merge_view = Merger.MergeViews.System_Person Then
                            Dim facility As facility = CType(GetBLObject("Facility", Session), Facility)
                            ' Reloads the current facility's doctor list so it reflects the person
                            ' merge.
                            sessionContext.Facility.FacilityDoctors = facility.PrimaryCareProviders(sessionContext.Facility.Id)
                        End If
                        Response.ContentType = "text/xml"
                        Response.Write(CreateMessageXml("terminado", num.ToString & " records affected."))
                    End If
            End Select
        Catch ex As Exception
            Response.ContentType = "text/xml"
            Response.Write(CreateMessageXml("error", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Select skips rows that are already deleted and returns the current rows matching the
    ''' expression; each one is then marked Deleted and stays in the table until changes are
    ''' accepted.
    ''' </summary>
    Private Sub RemoveRows(ByRef t As DataTable, ByVal unwanted_row_filter As String)
        Dim row As DataRow

        For Each row In t.Select(unwanted_row_filter)
            row.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Builds a standalone XML document with one element named by messagename. Only the text is
    ''' escaped, so messagename must already be a valid element name.
    ''' </summary>
    Private Function CreateMessageXml(ByVal messagename As String, ByVal message As String) As String
        Return "<?xml version='1.0' ?><" & messagename & ">" & System.Security.SecurityElement.Escape(message) & "</" & messagename & ">"
    End Function

    ''' <summary>
    ''' Draws four random bytes and masks off the sign bit, giving 0 to Integer.MaxValue, e.g. bytes
    ''' read as -5 become 2147483643.
    ''' </summary>
    Private Sub GetNewAuth()
        Session("fix_uc_auth") = Nothing
        Dim bytes(3) As Byte
        Using rng As System.Security.Cryptography.RandomNumberGenerator = System.Security.Cryptography.RandomNumberGenerator.Create()
            rng.GetBytes(bytes)
        End Using
        Dim randnum As Integer = BitConverter.ToInt32(bytes, 0) And Integer.MaxValue
        Session("fix_uc_auth") = randnum
    End Sub
End Class
