' Client-side SOAP proxy for a remote report service. Each remote operation appears as a blocking
' method plus a Begin/End pair for asynchronous use. Every one of them hands its arguments to the
' inherited SoapHttpClientProtocol machinery and casts the reply. The blocking method carries the
' SoapDocumentMethod attribute, and its Begin and End twins reach that same metadata by passing
' the identical operation name string, so all three must stay in step. Replies come back as an
' object array holding the return value first and any ByRef values after it. The class keeps
' nothing of its own but the endpoint URL and enforces no order between calls such as Init,
' SetUpCriteria and Run; each one is a separate HTTP request.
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
''' The binding name groups every attributed method below under one SOAP binding.
''' DesignerCategory("code") makes Visual Studio open the class as code rather than in a designer.
''' DebuggerStepThrough makes step-into skip these methods, so a breakpoint must be set inside one
''' to stop there.
''' </summary>
<System.Web.Services.WebServiceBindingAttribute(Name := "WSDataCleaningReportSoap", [Namespace] := "http://tempuri.org/"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class WSDataCleaningReport
	Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
	
	''' <summary>
	''' There is no parameterless constructor and no default endpoint, so every caller must supply
	''' the service address here before any call can be made.
	''' </summary>
	Public Sub New(ByVal URL As String)
		MyBase.New
		' Me is required because Visual Basic names are case-insensitive: a bare Url here would
		' bind to the URL parameter and assign it to itself, leaving the inherited endpoint
		' property unset.
		Me.Url = URL
	End Sub
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateDataCleaningReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function GenerateDataCleaningReport(ByVal strWhereClause As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet) As System.Data.DataSet
		' Invoke serializes the array positionally against this method's parameter list, so the
		' array order must match the signature exactly. It blocks until the response arrives, and
		' a SOAP fault from the service surfaces here as a SoapException.
		Dim results() As Object = Me.Invoke("GenerateDataCleaningReport", New Object() {strWhereClause, facilityName, sortByDisplayName, dsCriteria})
		' The first element of the reply array is the operation's return value. If the response
		' carries no DataSet, Nothing passes straight through to the caller.
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	''' <summary>
	''' The operation name passed below must equal the attributed synchronous method's name, because
	''' BeginInvoke finds the SOAP metadata by that name; renaming GenerateDataCleaningReport alone
	''' would break this call.
	''' </summary>
	Public Function BeginGenerateDataCleaningReport(ByVal strWhereClause As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		' Returns at once; the callback runs when the response is in, and asyncState is handed
		' back unchanged through IAsyncResult.AsyncState.
		Return Me.BeginInvoke("GenerateDataCleaningReport", New Object() {strWhereClause, facilityName, sortByDisplayName, dsCriteria}, callback, asyncState)
	End Function
	
	Public Function EndGenerateDataCleaningReport(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
		' EndInvoke waits if the request is still running and rethrows any fault or transport
		' error. It must receive the IAsyncResult from the matching Begin call on this same
		' instance.
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Generate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function Generate(ByVal strWhereClause As String, ByVal start_date As Date, ByVal groupByOption As Integer, ByVal groupID As System.Guid, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet) As System.Data.DataSet
		' Six arguments go out in signature order. The Date and Guid travel as XML value types, so
		' even Guid.Empty or an unset date is sent as a concrete value rather than omitted.
		Dim results() As Object = Me.Invoke("Generate", New Object() {strWhereClause, start_date, groupByOption, groupID, dsCriteria, dsAdvCriteria})
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	Public Function BeginGenerate(ByVal strWhereClause As String, ByVal start_date As Date, ByVal groupByOption As Integer, ByVal groupID As System.Guid, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		' Same six arguments in the same order as Generate, so a change to one parameter list must
		' be mirrored here and in the synchronous call.
		Return Me.BeginInvoke("Generate", New Object() {strWhereClause, start_date, groupByOption, groupID, dsCriteria, dsAdvCriteria}, callback, asyncState)
	End Function
	
	Public Function EndGenerate(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Sub SetReport(ByVal selectedGroupType As Integer)
		' A Sub still waits for the response envelope; the empty reply array is simply discarded,
		' but faults raised by the service are still thrown here.
		Me.Invoke("SetReport", New Object() {selectedGroupType})
	End Sub
	
	Public Function BeginSetReport(ByVal selectedGroupType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		' Only the integer group type is sent, so completion means the request finished; nothing
		' comes back to read.
		Return Me.BeginInvoke("SetReport", New Object() {selectedGroupType}, callback, asyncState)
	End Function
	
	Public Sub EndSetReport(ByVal asyncResult As System.IAsyncResult)
		Me.EndInvoke(asyncResult)
	End Sub
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetGroupBy", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Sub SetGroupBy(ByVal group_by_enum_value As Integer)
		' The enum value crosses the wire as a plain integer, so client and service must agree on
		' the numbering.
		Me.Invoke("SetGroupBy", New Object() {group_by_enum_value})
	End Sub
	
	Public Function BeginSetGroupBy(ByVal group_by_enum_value As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("SetGroupBy", New Object() {group_by_enum_value}, callback, asyncState)
	End Function
	
	Public Sub EndSetGroupBy(ByVal asyncResult As System.IAsyncResult)
		Me.EndInvoke(asyncResult)
	End Sub
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetGroupID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Sub SetGroupID(ByVal group_id As System.Guid)
		' The Guid goes out as its standard string form inside the request body.
		Me.Invoke("SetGroupID", New Object() {group_id})
	End Sub
	
	Public Function BeginSetGroupID(ByVal group_id As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("SetGroupID", New Object() {group_id}, callback, asyncState)
	End Function
	
	Public Sub EndSetGroupID(ByVal asyncResult As System.IAsyncResult)
		Me.EndInvoke(asyncResult)
	End Sub
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getReportDDL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function getReportDDL() As System.Data.DataSet
		' New Object(-1) {} is a zero-length array, since the bound -1 gives no elements; the
		' operation takes no parameters but still needs an array to pass.
		Dim results() As Object = Me.Invoke("getReportDDL", New Object(-1) {})
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	Public Function BegingetReportDDL(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		' Same zero-length argument array as the synchronous getReportDDL.
		Return Me.BeginInvoke("getReportDDL", New Object(-1) {}, callback, asyncState)
	End Function
	
	Public Function EndgetReportDDL(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WinRun", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function WinRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet) As System.Data.DataSet
		' Eight arguments in signature order. isContactIncluded is sent as a String while
		' isMethodDescIncluded is sent as a Boolean, so callers must pass each in the type
		' declared.
		Dim results() As Object = Me.Invoke("WinRun", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria})
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	Public Function BeginWinRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		' Argument order must match WinRun exactly, since the asynchronous path reuses the
		' synchronous method's SOAP metadata.
		Return Me.BeginInvoke("WinRun", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria}, callback, asyncState)
	End Function
	
	Public Function EndWinRun(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Run", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function Run(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal isMCROnly As String, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet) As System.Data.DataSet
		' Run takes WinRun's arguments plus isMCROnly inserted fourth, giving nine. For example,
		' sortByColumnName is the fourth array element in WinRun but the fifth here, so the two
		' lists cannot be swapped for one another.
		Dim results() As Object = Me.Invoke("Run", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, isMCROnly, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria})
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	Public Function BeginRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal isMCROnly As String, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("Run", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, isMCROnly, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria}, callback, asyncState)
	End Function
	
	Public Function EndRun(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),System.Data.DataSet)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetUpCriteria", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Sub SetUpCriteria(ByVal protocol_id As System.Guid, ByVal facility_id As System.Guid)
		' Both Guids are sent in order, protocol first and facility second; swapping them is not
		' detected on the client.
		Me.Invoke("SetUpCriteria", New Object() {protocol_id, facility_id})
	End Sub
	
	Public Function BeginSetUpCriteria(ByVal protocol_id As System.Guid, ByVal facility_id As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("SetUpCriteria", New Object() {protocol_id, facility_id}, callback, asyncState)
	End Function
	
	Public Sub EndSetUpCriteria(ByVal asyncResult As System.IAsyncResult)
		Me.EndInvoke(asyncResult)
	End Sub
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FilterElement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Sub FilterElement(ByVal Index As Long, ByRef Name As String, ByRef ValueName As String, ByRef Type As Integer, ByRef Choices As System.Data.DataSet, ByRef ChoicesTableName As String, ByRef ChoicesNameColumn As String, ByRef ChoicesValueColumn As String)
		' ByRef parameters are sent with their current values and also read back from the reply,
		' so callers must initialise them to something the service accepts as input. Index is
		' ByVal and is only sent.
		Dim results() As Object = Me.Invoke("FilterElement", New Object() {Index, Name, ValueName, Type, Choices, ChoicesTableName, ChoicesNameColumn, ChoicesValueColumn})
		' With no return value, the reply array holds only the seven ByRef values, offset by one
		' from the argument list. Name is argument 1 but results(0), and ChoicesValueColumn is
		' argument 7 but results(6).
		Name = CType(results(0),String)
		ValueName = CType(results(1),String)
		Type = CType(results(2),Integer)
		' If the service returns no choices DataSet, the caller's Choices variable is overwritten
		' with Nothing rather than left as it was.
		Choices = CType(results(3),System.Data.DataSet)
		ChoicesTableName = CType(results(4),String)
		ChoicesNameColumn = CType(results(5),String)
		ChoicesValueColumn = CType(results(6),String)
	End Sub
	
	''' <summary>
	''' The Begin form takes everything ByVal because the output cannot exist yet; the updated
	''' values are delivered only through EndFilterElement.
	''' </summary>
	Public Function BeginFilterElement(ByVal Index As Long, ByVal Name As String, ByVal ValueName As String, ByVal Type As Integer, ByVal Choices As System.Data.DataSet, ByVal ChoicesTableName As String, ByVal ChoicesNameColumn As String, ByVal ChoicesValueColumn As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("FilterElement", New Object() {Index, Name, ValueName, Type, Choices, ChoicesTableName, ChoicesNameColumn, ChoicesValueColumn}, callback, asyncState)
	End Function
	
	Public Sub EndFilterElement(ByVal asyncResult As System.IAsyncResult, ByRef Name As String, ByRef ValueName As String, ByRef Type As Integer, ByRef Choices As System.Data.DataSet, ByRef ChoicesTableName As String, ByRef ChoicesNameColumn As String, ByRef ChoicesValueColumn As String)
		' The End form supplies ByRef slots for the seven outputs, using the same index mapping as
		' the synchronous FilterElement above.
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Name = CType(results(0),String)
		ValueName = CType(results(1),String)
		Type = CType(results(2),Integer)
		Choices = CType(results(3),System.Data.DataSet)
		ChoicesTableName = CType(results(4),String)
		ChoicesNameColumn = CType(results(5),String)
		ChoicesValueColumn = CType(results(6),String)
	End Sub
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function ReportName() As String
		Dim results() As Object = Me.Invoke("ReportName", New Object(-1) {})
		' The reply carries a single string, so results(0) is the whole answer.
		Return CType(results(0),String)
	End Function
	
	Public Function BeginReportName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("ReportName", New Object(-1) {}, callback, asyncState)
	End Function
	
	Public Function EndReportName(ByVal asyncResult As System.IAsyncResult) As String
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),String)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FilterElementCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function FilterElementCount() As Long
		Dim results() As Object = Me.Invoke("FilterElementCount", New Object(-1) {})
		' The reply is cast to Long to match the declared return type, which is the same type
		' FilterElement accepts as its Index argument.
		Return CType(results(0),Long)
	End Function
	
	Public Function BeginFilterElementCount(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("FilterElementCount", New Object(-1) {}, callback, asyncState)
	End Function
	
	Public Function EndFilterElementCount(ByVal asyncResult As System.IAsyncResult) As Long
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),Long)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Validate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Function Validate() As Boolean
		Dim results() As Object = Me.Invoke("Validate", New Object(-1) {})
		' The Boolean reply comes straight from the service; this client adds no checks of its own
		' before returning it.
		Return CType(results(0),Boolean)
	End Function
	
	Public Function BeginValidate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		Return Me.BeginInvoke("Validate", New Object(-1) {}, callback, asyncState)
	End Function
	
	Public Function EndValidate(ByVal asyncResult As System.IAsyncResult) As Boolean
		Dim results() As Object = Me.EndInvoke(asyncResult)
		Return CType(results(0),Boolean)
	End Function
	
	'''<remarks/>
	<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Init", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
	Public Sub Init(ByVal ConnectionString As String)
		' The connection string travels as an ordinary string element in the request body to
		' whatever endpoint Url names.
		Me.Invoke("Init", New Object() {ConnectionString})
	End Sub
	
	Public Function BeginInit(ByVal ConnectionString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
		' As with the blocking Init, nothing is returned. EndInit is still needed to observe
		' completion or a fault.
		Return Me.BeginInvoke("Init", New Object() {ConnectionString}, callback, asyncState)
	End Function
	
	Public Sub EndInit(ByVal asyncResult As System.IAsyncResult)
		Me.EndInvoke(asyncResult)
	End Sub
End Class
