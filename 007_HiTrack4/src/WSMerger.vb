' Acts as a client proxy that forwards each public call to one operation of a SOAP web service at
' the address given to the constructor. Every operation comes in three forms: a blocking call
' through Invoke, and a Begin/End pair through BeginInvoke and EndInvoke, where each End must
' receive the IAsyncResult its own Begin returned. Arguments travel as an object array in
' declaration order. Replies come back as an array whose first item is the return value and whose
' later items refill ByRef parameters in order. The class holds no state of its own beyond what
' its base class keeps, such as Url.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Declares the SOAP binding this proxy speaks, by name and XML namespace, and inherits
''' SoapHttpClientProtocol, which does the XML serializing, the HTTP post and the turning of SOAP
''' faults into exceptions. The designer category marks the class as plain code, so design tools do
''' not open it as a component. DebuggerStepThrough makes the debugger step over these thin wrappers
''' rather than into them.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="WSMergerSoap", [Namespace]:="http://tempuri.org/")>  _
Public Class WSMerger
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' This is the only constructor, so each instance is tied to a service address from the start.
    ''' Url stays writable afterwards, and each later call goes to whatever value it holds at that
    ''' moment.
    ''' </summary>
    Public Sub New(ByVal URL As String)
        ' The base constructor runs first so its defaults are in place before Url is assigned over
        ' them.
        MyBase.New
        Me.Url = URL
    End Sub
    
    ''' <summary>
    ''' Sends nine values to the Setup operation and expects no result. The attribute fixes the
    ''' SOAPAction header, the request and response namespaces, literal XML use and the wrapped
    ''' style, in which the arguments become child elements of one element named after the
    ''' operation. Those child elements follow this parameter list, so reordering the parameters
    ''' here changes the request the service receives.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Setup", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub Setup(ByVal force_new_objects As Boolean, ByVal gidMergingFacility As System.Guid, ByVal gidPL_Facility As System.Guid, ByVal gidProtocol As System.Guid, ByVal intMergeLevel As Short, ByVal gidUserId As System.Guid, ByVal use_current_facility_for_letters As Boolean, ByVal current_user_name As String, ByVal letter_fields_custom_includes_csv As String)
        ' The array order must match the parameter order above, because the base serializer pairs
        ' values with parameters by position. The reply array is dropped since the operation
        ' returns nothing, but a fault still surfaces as an exception from Invoke.
        Me.Invoke("Setup", New Object() {force_new_objects, gidMergingFacility, gidPL_Facility, gidProtocol, intMergeLevel, gidUserId, use_current_facility_for_letters, current_user_name, letter_fields_custom_includes_csv})
    End Sub
    
    ''' <summary>
    ''' Starts the same request without blocking and returns at once. callback may be Nothing, in
    ''' which case the caller must wait on the IAsyncResult or call EndSetup; asyncState comes back
    ''' untouched through the IAsyncResult.
    ''' </summary>
    Public Function BeginSetup(ByVal force_new_objects As Boolean, ByVal gidMergingFacility As System.Guid, ByVal gidPL_Facility As System.Guid, ByVal gidProtocol As System.Guid, ByVal intMergeLevel As Short, ByVal gidUserId As System.Guid, ByVal use_current_facility_for_letters As Boolean, ByVal current_user_name As String, ByVal letter_fields_custom_includes_csv As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Setup", New Object() {force_new_objects, gidMergingFacility, gidPL_Facility, gidProtocol, intMergeLevel, gidUserId, use_current_facility_for_letters, current_user_name, letter_fields_custom_includes_csv}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Needs the IAsyncResult from BeginSetup. It blocks until the reply is in and rethrows any
    ''' error raised during the call, so a Setup started asynchronously and never ended can fail
    ''' without anyone seeing it.
    ''' </summary>
    Public Sub EndSetup(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Sends four margins and two facility values to LetterSettings and expects no result. The
    ''' margins are Short, so each must lie between -32768 and 32767; with Option Strict Off an
    ''' Integer such as 40000 still compiles, but it throws an OverflowException at the call site
    ''' before any request is sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LetterSettings", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub LetterSettings(ByVal left_margin As Short, ByVal right_margin As Short, ByVal top_margin As Short, ByVal bottom_margin As Short, ByVal gidCurrentFacility As System.Guid, ByVal current_facility_letters_setting As Boolean)
        ' Six values in declaration order: the four margins, then the facility Guid, then the
        ' flag.
        Me.Invoke("LetterSettings", New Object() {left_margin, right_margin, top_margin, bottom_margin, gidCurrentFacility, current_facility_letters_setting})
    End Sub
    
    ''' <summary>
    ''' Carries the same six values as LetterSettings without waiting for the reply; pair each call
    ''' with exactly one EndLetterSettings.
    ''' </summary>
    Public Function BeginLetterSettings(ByVal left_margin As Short, ByVal right_margin As Short, ByVal top_margin As Short, ByVal bottom_margin As Short, ByVal gidCurrentFacility As System.Guid, ByVal current_facility_letters_setting As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LetterSettings", New Object() {left_margin, right_margin, top_margin, bottom_margin, gidCurrentFacility, current_facility_letters_setting}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' With no return value, ending is the only way to learn whether the asynchronous
    ''' LetterSettings failed.
    ''' </summary>
    Public Sub EndLetterSettings(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Calls Validate with no arguments and returns its Boolean reply.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Validate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Validate() As Boolean
        ' New Object(-1) {} is an empty array rather than Nothing, so the base class sees zero
        ' parameters to serialize.
        Dim results() As Object = Me.Invoke("Validate", New Object(-1) {})
        ' results(0) holds the return value. If the reply carries no value, CType of Nothing to
        ' Boolean gives False, so a missing answer reads the same as a negative one.
        Return CType(results(0), Boolean)
    End Function
    
    Public Function BeginValidate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Validate", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Reads the Boolean from the same slot Validate uses, once the asynchronous call has finished.
    ''' </summary>
    Public Function EndValidate(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Calls ExecuteMerge with a batch Guid, a Short level, two flags and a message string, and
    ''' returns the Integer result. strMessage is ByRef, so its current text goes out in the request
    ''' and is then replaced by the text the reply sends back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteMerge", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ExecuteMerge(ByVal gidBatchId As System.Guid, ByVal DataSourceMergeLevel As Short, ByVal blnManualMerge As Boolean, ByVal blnPurgeOkRowsAfterMerged As Boolean, ByRef strMessage As String) As Integer
        ' strMessage sits at index 4 of the request, as the last of five arguments.
        Dim results() As Object = Me.Invoke("ExecuteMerge", New Object() {gidBatchId, DataSourceMergeLevel, blnManualMerge, blnPurgeOkRowsAfterMerged, strMessage})
        ' Reply layout: results(0) is the Integer return and results(1) is the new strMessage. For
        ' example, a reply of {3, "done"} sets strMessage to "done" and returns 3.
        strMessage = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' strMessage is ByVal here because BeginInvoke returns before any reply exists; only its
    ''' current text is sent, and the updated message is handed over by EndExecuteMerge.
    ''' </summary>
    Public Function BeginExecuteMerge(ByVal gidBatchId As System.Guid, ByVal DataSourceMergeLevel As Short, ByVal blnManualMerge As Boolean, ByVal blnPurgeOkRowsAfterMerged As Boolean, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ExecuteMerge", New Object() {gidBatchId, DataSourceMergeLevel, blnManualMerge, blnPurgeOkRowsAfterMerged, strMessage}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Unpacks the reply exactly as ExecuteMerge does: index 0 is the return value and index 1 is
    ''' the message written back through the ByRef parameter.
    ''' </summary>
    Public Function EndExecuteMerge(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' Sends a DataSet, a view number, a table name and a batch Guid, and returns an Integer. A
    ''' DataSet argument is written with its schema and its rows, row states included. Since the
    ''' parameter is ByVal and the reply holds only the return value, nothing done to the rows on
    ''' the far side comes back into the caller's DataSet.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManualUpdateMergeRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ManualUpdateMergeRow(ByVal dsMergeRowDataSet As System.Data.DataSet, ByVal intMergeViewID As Integer, ByVal strMergeTableName As String, ByVal gidBatchId As System.Guid) As Integer
        Dim results() As Object = Me.Invoke("ManualUpdateMergeRow", New Object() {dsMergeRowDataSet, intMergeViewID, strMergeTableName, gidBatchId})
        ' A reply with no value becomes 0 under CType, which the caller cannot tell apart from a
        ' real zero.
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' Returns as soon as the request is under way; the Integer result is read with
    ''' EndManualUpdateMergeRow.
    ''' </summary>
    Public Function BeginManualUpdateMergeRow(ByVal dsMergeRowDataSet As System.Data.DataSet, ByVal intMergeViewID As Integer, ByVal strMergeTableName As String, ByVal gidBatchId As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ManualUpdateMergeRow", New Object() {dsMergeRowDataSet, intMergeViewID, strMergeTableName, gidBatchId}, callback, asyncState)
    End Function
    
    Public Function EndManualUpdateMergeRow(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' Sends a single Short level and expects no result. Setup and GetMergeStatusCountsDataSet also
    ''' take their level as Short, while ManualMergeSingleRowIntoView and
    ''' ManualMergeFromMatchCandidate take theirs as Integer, so the same number may need a
    ''' narrowing conversion here.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MergingLevelSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub MergingLevelSet(ByVal MergeLevel As Short)
        Me.Invoke("MergingLevelSet", New Object() {MergeLevel})
    End Sub
    
    ''' <summary>
    ''' The level is boxed into the argument array as a Short, the same type the synchronous form
    ''' sends.
    ''' </summary>
    Public Function BeginMergingLevelSet(ByVal MergeLevel As Short, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("MergingLevelSet", New Object() {MergeLevel}, callback, asyncState)
    End Function
    
    Public Sub EndMergingLevelSet(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Calls ClearMergeLog with no arguments and no result. The request names no log, batch or
    ''' facility, so nothing in this call chooses what is affected.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClearMergeLog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub ClearMergeLog()
        Me.Invoke("ClearMergeLog", New Object(-1) {})
    End Sub
    
    Public Function BeginClearMergeLog(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ClearMergeLog", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' There is no result to read, so ending is the only way to learn whether the asynchronous
    ''' ClearMergeLog failed.
    ''' </summary>
    Public Sub EndClearMergeLog(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Sends a Short count of seconds, so the largest value it can carry is 32767. It does not
    ''' touch the proxy's own Timeout property, which still limits how long each HTTP call made
    ''' through this class may wait.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetMergeConnectionTimeout", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetMergeConnectionTimeout(ByVal intSeconds As Short)
        Me.Invoke("SetMergeConnectionTimeout", New Object() {intSeconds})
    End Sub
    
    Public Function BeginSetMergeConnectionTimeout(ByVal intSeconds As Short, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SetMergeConnectionTimeout", New Object() {intSeconds}, callback, asyncState)
    End Function
    
    Public Sub EndSetMergeConnectionTimeout(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Sends one Boolean to SetForceNewMergeProcess and expects no result. Setup's first argument
    ''' is a separate Boolean sent in its own request, so setting one does not send the other.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetForceNewMergeProcess", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetForceNewMergeProcess(ByVal blnValue As Boolean)
        Me.Invoke("SetForceNewMergeProcess", New Object() {blnValue})
    End Sub
    
    ''' <summary>
    ''' The Boolean is placed in the argument array at once, so changing the caller's variable after
    ''' this call does not change what is sent.
    ''' </summary>
    Public Function BeginSetForceNewMergeProcess(ByVal blnValue As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SetForceNewMergeProcess", New Object() {blnValue}, callback, asyncState)
    End Function
    
    Public Sub EndSetForceNewMergeProcess(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Same shape as SetMergeConnectionTimeout but under its own operation name, so each timeout
    ''' setter has to be called separately; a value set here is not sent by the other two.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCandidateConnectionTimeout", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetCandidateConnectionTimeout(ByVal intSeconds As Short)
        Me.Invoke("SetCandidateConnectionTimeout", New Object() {intSeconds})
    End Sub
    
    Public Function BeginSetCandidateConnectionTimeout(ByVal intSeconds As Short, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SetCandidateConnectionTimeout", New Object() {intSeconds}, callback, asyncState)
    End Function
    
    Public Sub EndSetCandidateConnectionTimeout(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' The third Short timeout setter. Nothing here checks the sign or the range, so 0 or a
    ''' negative number is sent as is.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCleanUpConnectionTimeout", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetCleanUpConnectionTimeout(ByVal intSeconds As Short)
        Me.Invoke("SetCleanUpConnectionTimeout", New Object() {intSeconds})
    End Sub
    
    Public Function BeginSetCleanUpConnectionTimeout(ByVal intSeconds As Short, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SetCleanUpConnectionTimeout", New Object() {intSeconds}, callback, asyncState)
    End Function
    
    Public Sub EndSetCleanUpConnectionTimeout(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Requests a DataSet for one batch, passing intRowLimit and sending strMessage both ways. The
    ''' Integer limit is not checked here, so zero or negative values are sent unchanged.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUnknownCodesDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetUnknownCodesDataSet(ByVal gidBatchId As System.Guid, ByVal intRowLimit As Integer, ByRef strMessage As String) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetUnknownCodesDataSet", New Object() {gidBatchId, intRowLimit, strMessage})
        ' results(1) replaces strMessage before results(0) is cast. If the first item is neither a
        ' DataSet nor Nothing, CType throws InvalidCastException after the message has already
        ' been updated.
        strMessage = CType(results(1), String)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    Public Function BeginGetUnknownCodesDataSet(ByVal gidBatchId As System.Guid, ByVal intRowLimit As Integer, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' strMessage goes out as the third argument, just as in the blocking form.
        Return Me.BeginInvoke("GetUnknownCodesDataSet", New Object() {gidBatchId, intRowLimit, strMessage}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' The asynchronous form reads the same layout: the DataSet at index 0 and the message at index
    ''' 1.
    ''' </summary>
    Public Function EndGetUnknownCodesDataSet(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1), String)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Sends six arguments, with the ByRef strMessage fifth and strOptionalMergeViewName sixth. A
    ''' ByRef parameter's place in the list does not move it in the reply, which this code reads as
    ''' the return value at index 0 and the message at index 1.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMergeDataSetByStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMergeDataSetByStatus(ByVal gidBatchId As System.Guid, ByVal intRowLimit As Integer, ByVal intMergeStatus As Integer, ByVal blnSyncMergeDataset As Boolean, ByRef strMessage As String, ByVal strOptionalMergeViewName As String) As System.Data.DataSet
        ' Argument order must stay gidBatchId, intRowLimit, intMergeStatus, blnSyncMergeDataset,
        ' strMessage, strOptionalMergeViewName to match the declaration, since two of them are
        ' Integer and a swap would still compile.
        Dim results() As Object = Me.Invoke("GetMergeDataSetByStatus", New Object() {gidBatchId, intRowLimit, intMergeStatus, blnSyncMergeDataset, strMessage, strOptionalMergeViewName})
        strMessage = CType(results(1), String)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    Public Function BeginGetMergeDataSetByStatus(ByVal gidBatchId As System.Guid, ByVal intRowLimit As Integer, ByVal intMergeStatus As Integer, ByVal blnSyncMergeDataset As Boolean, ByVal strMessage As String, ByVal strOptionalMergeViewName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMergeDataSetByStatus", New Object() {gidBatchId, intRowLimit, intMergeStatus, blnSyncMergeDataset, strMessage, strOptionalMergeViewName}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Only strMessage is ByRef here. strOptionalMergeViewName was sent by the Begin call and does
    ''' not come back.
    ''' </summary>
    Public Function EndGetMergeDataSetByStatus(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1), String)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Requests a DataSet with no arguments, so nothing in the call picks which data comes back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMergeReportDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMergeReportDataSet() As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetMergeReportDataSet", New Object(-1) {})
        ' A Nothing reply passes through CType unchanged, so callers must check for Nothing before
        ' touching its tables.
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    Public Function BeginGetMergeReportDataSet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMergeReportDataSet", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndGetMergeReportDataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Sends a batch Guid, a Short level and a flag, and returns the DataSet found at results(0).
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMergeStatusCountsDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMergeStatusCountsDataSet(ByVal gidBatchID As System.Guid, ByVal intBatchMergeLevel As Short, ByVal OnlyPendingCounts As Boolean) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetMergeStatusCountsDataSet", New Object() {gidBatchID, intBatchMergeLevel, OnlyPendingCounts})
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' The three values are sent in the same order as the blocking form; the DataSet is read by
    ''' EndGetMergeStatusCountsDataSet.
    ''' </summary>
    Public Function BeginGetMergeStatusCountsDataSet(ByVal gidBatchID As System.Guid, ByVal intBatchMergeLevel As Short, ByVal OnlyPendingCounts As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMergeStatusCountsDataSet", New Object() {gidBatchID, intBatchMergeLevel, OnlyPendingCounts}, callback, asyncState)
    End Function
    
    Public Function EndGetMergeStatusCountsDataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Sends a batch Guid and an Integer status, and returns the Integer at results(0); a missing
    ''' value comes back as 0.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClearMergeDataBase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ClearMergeDataBase(ByVal gidBatchId As System.Guid, ByVal msMergeStatus As Integer) As Integer
        Dim results() As Object = Me.Invoke("ClearMergeDataBase", New Object() {gidBatchId, msMergeStatus})
        Return CType(results(0), Integer)
    End Function
    
    Public Function BeginClearMergeDataBase(ByVal gidBatchId As System.Guid, ByVal msMergeStatus As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ClearMergeDataBase", New Object() {gidBatchId, msMergeStatus}, callback, asyncState)
    End Function
    
    Public Function EndClearMergeDataBase(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' Sends a batch Guid, a DataSet, a view number, a force flag, an Integer level and strMessage,
    ''' and returns an Integer. The message is the sixth and last argument, and after the call it
    ''' holds results(1).
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManualMergeSingleRowIntoView", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ManualMergeSingleRowIntoView(ByVal gidBatchId As System.Guid, ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal intMergeViewID As Integer, ByVal blnForceNewRow As Boolean, ByVal intMergelevel As Integer, ByRef strMessage As String) As Integer
        Dim results() As Object = Me.Invoke("ManualMergeSingleRowIntoView", New Object() {gidBatchId, dsMergeDataSetwithSingleMergeTableAndRow, intMergeViewID, blnForceNewRow, intMergelevel, strMessage})
        strMessage = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' blnForceNewRow and intMergelevel sit fourth and fifth, the same places they take in the
    ''' blocking form.
    ''' </summary>
    Public Function BeginManualMergeSingleRowIntoView(ByVal gidBatchId As System.Guid, ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal intMergeViewID As Integer, ByVal blnForceNewRow As Boolean, ByVal intMergelevel As Integer, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ManualMergeSingleRowIntoView", New Object() {gidBatchId, dsMergeDataSetwithSingleMergeTableAndRow, intMergeViewID, blnForceNewRow, intMergelevel, strMessage}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Writes results(1) into strMessage, then returns results(0) as an Integer.
    ''' </summary>
    Public Function EndManualMergeSingleRowIntoView(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' Sends seven arguments: the ByRef strMessage is sixth and the String array is seventh. The
    ''' array is ByVal, so only strMessage is refilled from the reply, with results(1) the message
    ''' and results(0) the Integer return.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManualMergeFromMatchCandidate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ManualMergeFromMatchCandidate(ByVal gidBatchId As System.Guid, ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal gidCandidateMatchID As System.Guid, ByVal intMergeViewID As Integer, ByVal intMergelevel As Integer, ByRef strMessage As String, ByVal paUserSpecifiedOverwritefields() As String) As Integer
        ' The array travels by its contents; whatever is done to it on the far side is not copied
        ' back into paUserSpecifiedOverwritefields.
        Dim results() As Object = Me.Invoke("ManualMergeFromMatchCandidate", New Object() {gidBatchId, dsMergeDataSetwithSingleMergeTableAndRow, gidCandidateMatchID, intMergeViewID, intMergelevel, strMessage, paUserSpecifiedOverwritefields})
        strMessage = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    Public Function BeginManualMergeFromMatchCandidate(ByVal gidBatchId As System.Guid, ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal gidCandidateMatchID As System.Guid, ByVal intMergeViewID As Integer, ByVal intMergelevel As Integer, ByVal strMessage As String, ByVal paUserSpecifiedOverwritefields() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ManualMergeFromMatchCandidate", New Object() {gidBatchId, dsMergeDataSetwithSingleMergeTableAndRow, gidCandidateMatchID, intMergeViewID, intMergelevel, strMessage, paUserSpecifiedOverwritefields}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Reads the same two reply slots as ManualMergeFromMatchCandidate; the String array has no End
    ''' counterpart because it is never returned.
    ''' </summary>
    Public Function EndManualMergeFromMatchCandidate(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' Takes no arguments, so the DataSet returned depends on nothing this call sends.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCurrentObjectCandidatesDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCurrentObjectCandidatesDataSet() As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetCurrentObjectCandidatesDataSet", New Object(-1) {})
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    Public Function BeginGetCurrentObjectCandidatesDataSet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCurrentObjectCandidatesDataSet", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns results(0) as a DataSet, or Nothing if the reply has none.
    ''' </summary>
    Public Function EndGetCurrentObjectCandidatesDataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' The only argument is ByRef: the request carries strMessage's current text and the reply
    ''' replaces it. The Boolean return at results(0) reads as False if it is absent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InitDBObjects", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function InitDBObjects(ByRef strMessage As String) As Boolean
        ' Although there is one argument, the reply has two slots: the return value and the
        ' refilled message.
        Dim results() As Object = Me.Invoke("InitDBObjects", New Object() {strMessage})
        strMessage = CType(results(1), String)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' strMessage is ByVal here; the text the reply returns is handed over only by
    ''' EndInitDBObjects.
    ''' </summary>
    Public Function BeginInitDBObjects(ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("InitDBObjects", New Object() {strMessage}, callback, asyncState)
    End Function
    
    Public Function EndInitDBObjects(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1), String)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Sends batch, field name, existing code, new code and view number in that order, and returns
    ''' a Boolean. Swapping strExistingCode and strNewCode compiles silently because both are
    ''' String, so callers must keep the order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCodeManuallyForView", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateCodeManuallyForView(ByVal gidBatchID As System.Guid, ByVal strFieldName As String, ByVal strExistingCode As String, ByVal strNewCode As String, ByVal intMergeViewID As Integer) As Boolean
        Dim results() As Object = Me.Invoke("UpdateCodeManuallyForView", New Object() {gidBatchID, strFieldName, strExistingCode, strNewCode, intMergeViewID})
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Same five values in the same order; the Boolean is read by EndUpdateCodeManuallyForView.
    ''' </summary>
    Public Function BeginUpdateCodeManuallyForView(ByVal gidBatchID As System.Guid, ByVal strFieldName As String, ByVal strExistingCode As String, ByVal strNewCode As String, ByVal intMergeViewID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateCodeManuallyForView", New Object() {gidBatchID, strFieldName, strExistingCode, strNewCode, intMergeViewID}, callback, asyncState)
    End Function
    
    Public Function EndUpdateCodeManuallyForView(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Sends two Booleans and returns a Boolean. Both flags share a type, so their order is kept
    ''' only by position: blnForceRefresh first, then blnGetEnglishDescriptions.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadCodeTableValues", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadCodeTableValues(ByVal blnForceRefresh As Boolean, ByVal blnGetEnglishDescriptions As Boolean) As Boolean
        Dim results() As Object = Me.Invoke("LoadCodeTableValues", New Object() {blnForceRefresh, blnGetEnglishDescriptions})
        Return CType(results(0), Boolean)
    End Function
    
    Public Function BeginLoadCodeTableValues(ByVal blnForceRefresh As Boolean, ByVal blnGetEnglishDescriptions As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadCodeTableValues", New Object() {blnForceRefresh, blnGetEnglishDescriptions}, callback, asyncState)
    End Function
    
    Public Function EndLoadCodeTableValues(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' No arguments; returns the DataSet in results(0), or Nothing.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMergeViewsDataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMergeViewsDataSet() As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetMergeViewsDataSet", New Object(-1) {})
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    Public Function BeginGetMergeViewsDataSet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMergeViewsDataSet", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndGetMergeViewsDataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Sends one Date and returns a DataSet. The value goes out as an XML date-time, so its time of
    ''' day is sent along with the date.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetFacilityBatchPendingCounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetFacilityBatchPendingCounts(ByVal OldestDate As Date) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetFacilityBatchPendingCounts", New Object() {OldestDate})
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' The Date is boxed into the argument array at once; changing the caller's variable after this
    ''' call does not change the request.
    ''' </summary>
    Public Function BeginGetFacilityBatchPendingCounts(ByVal OldestDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetFacilityBatchPendingCounts", New Object() {OldestDate}, callback, asyncState)
    End Function
    
    Public Function EndGetFacilityBatchPendingCounts(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Sends six arguments, with the ByRef strNiceValue third, and returns an Integer.
    ''' objFieldValue is typed Object, so its runtime type decides how the serializer writes it, and
    ''' a type the serializer cannot handle makes the call fail.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TranslateCodeValuesForField", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function TranslateCodeValuesForField(ByVal strFieldName As String, ByVal objFieldValue As Object, ByRef strNiceValue As String, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, ByVal blnGetEnglish As Boolean) As Integer
        Dim results() As Object = Me.Invoke("TranslateCodeValuesForField", New Object() {strFieldName, objFieldValue, strNiceValue, intMergeViewID, blnResetMergeViewTranslations, blnGetEnglish})
        ' strNiceValue takes results(1) even though it was the third argument: reply slots follow
        ' the order of ByRef parameters, not argument positions.
        strNiceValue = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    Public Function BeginTranslateCodeValuesForField(ByVal strFieldName As String, ByVal objFieldValue As Object, ByVal strNiceValue As String, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, ByVal blnGetEnglish As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("TranslateCodeValuesForField", New Object() {strFieldName, objFieldValue, strNiceValue, intMergeViewID, blnResetMergeViewTranslations, blnGetEnglish}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Has the same reply layout as TranslateCodeValuesForField, with the Integer at index 0 and
    ''' the text at index 1.
    ''' </summary>
    Public Function EndTranslateCodeValuesForField(ByVal asyncResult As System.IAsyncResult, ByRef strNiceValue As String) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strNiceValue = CType(results(1), String)
        Return CType(results(0), Integer)
    End Function
    
    ''' <summary>
    ''' Returns an Object array and refills the ByRef strProblemFields from results(1).
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTranslatedCodeValuesForRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetTranslatedCodeValuesForRow(ByVal dsMergeRowDataSet As System.Data.DataSet, ByVal strSourceTableName As String, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, ByVal blnGetEnglish As Boolean, ByRef strProblemFields() As String) As Object()
        Dim results() As Object = Me.Invoke("GetTranslatedCodeValuesForRow", New Object() {dsMergeRowDataSet, strSourceTableName, intMergeViewID, blnResetMergeViewTranslations, blnGetEnglish, strProblemFields})
        ' The caller's array variable is replaced, not filled in place. If results(1) is Nothing,
        ' strProblemFields becomes Nothing even if an array was passed in.
        strProblemFields = CType(results(1), String())
        Return CType(results(0), Object())
    End Function
    
    ''' <summary>
    ''' strProblemFields is ByVal here, so only its current contents are sent; the new array comes
    ''' from EndGetTranslatedCodeValuesForRow.
    ''' </summary>
    Public Function BeginGetTranslatedCodeValuesForRow(ByVal dsMergeRowDataSet As System.Data.DataSet, ByVal strSourceTableName As String, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, ByVal blnGetEnglish As Boolean, ByVal strProblemFields() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTranslatedCodeValuesForRow", New Object() {dsMergeRowDataSet, strSourceTableName, intMergeViewID, blnResetMergeViewTranslations, blnGetEnglish, strProblemFields}, callback, asyncState)
    End Function
    
    Public Function EndGetTranslatedCodeValuesForRow(ByVal asyncResult As System.IAsyncResult, ByRef strProblemFields() As String) As Object()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strProblemFields = CType(results(1), String())
        Return CType(results(0), Object())
    End Function
    
    ''' <summary>
    ''' The one operation with two ByRef values: intMissingCandidateCount and strMessage are both
    ''' sent and both refilled. The reply is read as results(0) the Boolean, results(1) the Long
    ''' count and results(2) the message, in the order the ByRef parameters are declared.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadMatchCandidatesForObject", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadMatchCandidatesForObject(ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal intLimitRows As Integer, ByRef intMissingCandidateCount As Long, ByVal strFirstKeyName As String, ByRef strMessage As String) As Boolean
        Dim results() As Object = Me.Invoke("LoadMatchCandidatesForObject", New Object() {dsMergeDataSetwithSingleMergeTableAndRow, intLimitRows, intMissingCandidateCount, strFirstKeyName, strMessage})
        ' For example, a reply of {True, 5, "x"} sets the count to 5, the message to "x" and
        ' returns True. Swapping the two indexes would make CType try to turn the message into a
        ' Long.
        intMissingCandidateCount = CType(results(1), Long)
        strMessage = CType(results(2), String)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Both ByRef values become ByVal inputs here; their current values are sent, and the refilled
    ''' ones arrive only through EndLoadMatchCandidatesForObject.
    ''' </summary>
    Public Function BeginLoadMatchCandidatesForObject(ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal intLimitRows As Integer, ByVal intMissingCandidateCount As Long, ByVal strFirstKeyName As String, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadMatchCandidatesForObject", New Object() {dsMergeDataSetwithSingleMergeTableAndRow, intLimitRows, intMissingCandidateCount, strFirstKeyName, strMessage}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' The two ByRef parameters come in the same order as the reply slots this method reads.
    ''' </summary>
    Public Function EndLoadMatchCandidatesForObject(ByVal asyncResult As System.IAsyncResult, ByRef intMissingCandidateCount As Long, ByRef strMessage As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        intMissingCandidateCount = CType(results(1), Long)
        strMessage = CType(results(2), String)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Sends an object Guid, a view number and a commit flag, and returns the Boolean at
    ''' results(0).
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClearObjectCandidates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ClearObjectCandidates(ByVal gidObjectId As System.Guid, ByVal intViewID As Integer, ByVal blnCommitNow As Boolean) As Boolean
        Dim results() As Object = Me.Invoke("ClearObjectCandidates", New Object() {gidObjectId, intViewID, blnCommitNow})
        Return CType(results(0), Boolean)
    End Function
    
    Public Function BeginClearObjectCandidates(ByVal gidObjectId As System.Guid, ByVal intViewID As Integer, ByVal blnCommitNow As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ClearObjectCandidates", New Object() {gidObjectId, intViewID, blnCommitNow}, callback, asyncState)
    End Function
    
    Public Function EndClearObjectCandidates(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Sends a batch Guid and then a facility Guid. Both are Guid, so a swap compiles and sends the
    ''' wrong value in each place.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteBatch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DeleteBatch(ByVal gidBatchId As System.Guid, ByVal gidFacilityID As System.Guid) As Boolean
        Dim results() As Object = Me.Invoke("DeleteBatch", New Object() {gidBatchId, gidFacilityID})
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Keeps the batch-then-facility order of DeleteBatch.
    ''' </summary>
    Public Function BeginDeleteBatch(ByVal gidBatchId As System.Guid, ByVal gidFacilityID As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteBatch", New Object() {gidBatchId, gidFacilityID}, callback, asyncState)
    End Function
    
    Public Function EndDeleteBatch(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Sends a DataSet, a view number, a commit flag and strMessage, then writes results(1) back
    ''' into strMessage and returns the Boolean at results(0).
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteMergeRow", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DeleteMergeRow(ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal intMergeViewID As Integer, ByVal blnCommitNow As Boolean, ByRef strMessage As String) As Boolean
        Dim results() As Object = Me.Invoke("DeleteMergeRow", New Object() {dsMergeDataSetwithSingleMergeTableAndRow, intMergeViewID, blnCommitNow, strMessage})
        strMessage = CType(results(1), String)
        Return CType(results(0), Boolean)
    End Function
    
    Public Function BeginDeleteMergeRow(ByVal dsMergeDataSetwithSingleMergeTableAndRow As System.Data.DataSet, ByVal intMergeViewID As Integer, ByVal blnCommitNow As Boolean, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteMergeRow", New Object() {dsMergeDataSetwithSingleMergeTableAndRow, intMergeViewID, blnCommitNow, strMessage}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Reads the Boolean and the message from the same slots as DeleteMergeRow.
    ''' </summary>
    Public Function EndDeleteMergeRow(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1), String)
        Return CType(results(0), Boolean)
    End Function
    
    ''' <summary>
    ''' Sends one Date and returns a DataSet. As with GetFacilityBatchPendingCounts, the full
    ''' date-time value is sent, not just the day.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMergeHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetMergeHistory(ByVal StartDate As Date) As System.Data.DataSet
        Dim results() As Object = Me.Invoke("GetMergeHistory", New Object() {StartDate})
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    Public Function BeginGetMergeHistory(ByVal StartDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetMergeHistory", New Object() {StartDate}, callback, asyncState)
    End Function
    
    Public Function EndGetMergeHistory(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataSet)
    End Function
    
    ''' <summary>
    ''' Sends one Boolean and returns nothing, so a failure can only show up as an exception.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetProcessAutoRiskValue", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetProcessAutoRiskValue(ByVal value As Boolean)
        Me.Invoke("SetProcessAutoRiskValue", New Object() {value})
    End Sub
    
    Public Function BeginSetProcessAutoRiskValue(ByVal value As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SetProcessAutoRiskValue", New Object() {value}, callback, asyncState)
    End Function
    
    Public Sub EndSetProcessAutoRiskValue(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Sends only a facility Guid, with no batch or date, and returns nothing; failures surface as
    ''' exceptions from Invoke or, for the asynchronous form, from EndDeleteMergeHistory.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteMergeHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub DeleteMergeHistory(ByVal gidFacilityID As System.Guid)
        Me.Invoke("DeleteMergeHistory", New Object() {gidFacilityID})
    End Sub
    
    Public Function BeginDeleteMergeHistory(ByVal gidFacilityID As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteMergeHistory", New Object() {gidFacilityID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Rethrows any error from the asynchronous DeleteMergeHistory, since nothing else would report
    ''' it.
    ''' </summary>
    Public Sub EndDeleteMergeHistory(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
End Class
