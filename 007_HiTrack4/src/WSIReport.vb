' Forwards report requests to a remote SOAP web service over HTTP. Each call packs its arguments
' into an object array and passes it to the base SoapHttpClientProtocol, which serializes them as
' document/literal wrapped XML, posts them to Url and returns the reply as an object array. Every
' operation has a blocking method plus a Begin/End pair for the asynchronous pattern, and the
' three share only the operation name string and the argument order. The client holds no state
' beyond the endpoint and the base class settings. Operations that return nothing have their
' effect, if any, only on the service.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding name ties these methods to one binding of the service description.
''' DebuggerStepThrough makes the debugger step over every proxy method. The designer category keeps
''' design tools from opening this component class in a designer view.
''' </summary>
<System.Web.Services.WebServiceBindingAttribute(Name:="WSIReportSoap", [Namespace]:="http://tempuri.org/")>  _
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class WSIReport
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' There is no default endpoint, so every instance needs the service address here; an empty or
    ''' wrong URL only fails once the first call is sent.
    ''' </summary>
    Public Sub New(ByVal URL As String)
        MyBase.New
        ' Url is read on each request, so assigning it later redirects all following calls,
        ' including ones started with a Begin method after the change.
        Me.Url = URL
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GenerateDataCleaningReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GenerateDataCleaningReport(ByVal strWhereClause As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet) As System.Data.DataSet
        ' Invoke finds the SOAP settings by looking up a method of this class with this exact
        ' name. Renaming the method without the string, or reordering the array against the
        ' parameter list, breaks the request. The reply array holds the return value first.
        Dim results() As Object = Me.Invoke("GenerateDataCleaningReport", New Object() {strWhereClause, facilityName, sortByDisplayName, dsCriteria})
        ' A DataSet travels as XML schema plus data. If the service sends back an empty element,
        ' the cast yields Nothing, so callers should check before reading tables.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BeginGenerateDataCleaningReport(ByVal strWhereClause As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' BeginInvoke returns at once. The callback runs on a thread-pool thread when the reply
        ' arrives, and asyncState is handed back untouched through the IAsyncResult.
        Return Me.BeginInvoke("GenerateDataCleaningReport", New Object() {strWhereClause, facilityName, sortByDisplayName, dsCriteria}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGenerateDataCleaningReport(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        ' EndInvoke blocks until the reply is in. A SOAP fault or transport error raised by the
        ' asynchronous call is thrown here, not from the Begin method. Pass only the IAsyncResult
        ' from the matching Begin method.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Generate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Generate(ByVal strWhereClause As String, ByVal start_date As Date, ByVal groupByOption As Integer, ByVal groupID As System.Guid, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet) As System.Data.DataSet
        ' start_date goes as an XML dateTime and groupID as its string form. The six arguments
        ' must stay in the declared order, because the array is matched to the parameters by
        ' position.
        Dim results() As Object = Me.Invoke("Generate", New Object() {strWhereClause, start_date, groupByOption, groupID, dsCriteria, dsAdvCriteria})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BeginGenerate(ByVal strWhereClause As String, ByVal start_date As Date, ByVal groupByOption As Integer, ByVal groupID As System.Guid, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Reuses the metadata of the synchronous Generate, so both must keep the same operation
        ' name and argument order.
        Return Me.BeginInvoke("Generate", New Object() {strWhereClause, start_date, groupByOption, groupID, dsCriteria, dsAdvCriteria}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGenerate(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        ' Ends a BeginGenerate call; a server exception reaches the caller from here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetReport(ByVal selectedGroupType As Integer)
        ' The Invoke result is discarded because the operation has no return value. A fault from
        ' the service still arrives as an exception.
        Me.Invoke("SetReport", New Object() {selectedGroupType})
    End Sub
    
    '''<remarks/>
    Public Function BeginSetReport(ByVal selectedGroupType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Carries the same single integer as SetReport; the service reads it under the SetReport
        ' wire name.
        Return Me.BeginInvoke("SetReport", New Object() {selectedGroupType}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndSetReport(ByVal asyncResult As System.IAsyncResult)
        ' Must be called even though nothing is returned: otherwise an error from the call is
        ' never observed.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetGroupBy", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetGroupBy(ByVal group_by_enum_value As Integer)
        ' The argument is sent as a plain integer, so the service decides what each number means;
        ' nothing here limits its range.
        Me.Invoke("SetGroupBy", New Object() {group_by_enum_value})
    End Sub
    
    '''<remarks/>
    Public Function BeginSetGroupBy(ByVal group_by_enum_value As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous form of SetGroupBy, keyed by the same operation name string.
        Return Me.BeginInvoke("SetGroupBy", New Object() {group_by_enum_value}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndSetGroupBy(ByVal asyncResult As System.IAsyncResult)
        ' Completes SetGroupBy and rethrows any fault it produced.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetGroupID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetGroupID(ByVal group_id As System.Guid)
        ' A Guid is passed by value, so Guid.Empty is sent as an all-zero identifier rather than
        ' as a missing value.
        Me.Invoke("SetGroupID", New Object() {group_id})
    End Sub
    
    '''<remarks/>
    Public Function BeginSetGroupID(ByVal group_id As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts SetGroupID without blocking; the Guid is serialized when the request is written.
        Return Me.BeginInvoke("SetGroupID", New Object() {group_id}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndSetGroupID(ByVal asyncResult As System.IAsyncResult)
        ' Completes SetGroupID; there is no result to read.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getReportDDL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getReportDDL() As System.Data.DataSet
        ' New Object(-1) {} is a zero-length array: an upper bound of -1 gives no elements, so the
        ' request body is just the empty wrapper element.
        Dim results() As Object = Me.Invoke("getReportDDL", New Object(-1) {})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BegingetReportDDL(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The empty array matches the parameterless getReportDDL, so the request has no argument
        ' elements.
        Return Me.BeginInvoke("getReportDDL", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetReportDDL(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        ' The DataSet reply comes back through EndInvoke exactly as in the synchronous call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WinRun", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WinRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet) As System.Data.DataSet
        ' isContactIncluded is typed String while isMethodDescIncluded is Boolean, so the two go
        ' out as xs:string and xs:boolean. Passing "True" in the first does not change its wire
        ' type.
        Dim results() As Object = Me.Invoke("WinRun", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BeginWinRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The eight values must keep the WinRun order; the trailing callback and state are not
        ' sent.
        Return Me.BeginInvoke("WinRun", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndWinRun(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        ' Returns the DataSet the service built for WinRun, or Nothing if the reply element is
        ' empty.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Run", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Run(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal isMCROnly As String, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet) As System.Data.DataSet
        ' Run takes the WinRun arguments with isMCROnly inserted fourth. For example,
        ' sortByColumnName sits at index 4 here but at index 3 in WinRun, so code moved between
        ' the two must shift positions.
        Dim results() As Object = Me.Invoke("Run", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, isMCROnly, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria})
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    Public Function BeginRun(ByVal strWhereClause As String, ByVal isContactIncluded As String, ByVal isMethodDescIncluded As Boolean, ByVal isMCROnly As String, ByVal sortByColumnName As String, ByVal facilityName As String, ByVal sortByDisplayName As String, ByVal dsCriteria As System.Data.DataSet, ByVal dsAdvCriteria As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same nine-value order as Run; a mismatch would send values under the wrong element
        ' names.
        Return Me.BeginInvoke("Run", New Object() {strWhereClause, isContactIncluded, isMethodDescIncluded, isMCROnly, sortByColumnName, facilityName, sortByDisplayName, dsCriteria, dsAdvCriteria}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndRun(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        ' Completes BeginRun and casts the first result to a DataSet.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetUpCriteria", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetUpCriteria(ByVal protocol_id As System.Guid, ByVal facility_id As System.Guid)
        ' Both identifiers are sent together as one request; there is no reply content.
        Me.Invoke("SetUpCriteria", New Object() {protocol_id, facility_id})
    End Sub
    
    '''<remarks/>
    Public Function BeginSetUpCriteria(ByVal protocol_id As System.Guid, ByVal facility_id As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Asynchronous SetUpCriteria; the Guids are read when the request is written.
        Return Me.BeginInvoke("SetUpCriteria", New Object() {protocol_id, facility_id}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndSetUpCriteria(ByVal asyncResult As System.IAsyncResult)
        ' Finishes SetUpCriteria, surfacing any fault from the service.
        Me.EndInvoke(asyncResult)
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FilterElement", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub FilterElement(ByVal Index As Long, ByRef Name As String, ByRef ValueName As String, ByRef Type As Integer, ByRef Choices As System.Data.DataSet, ByRef ChoicesTableName As String, ByRef ChoicesNameColumn As String, ByRef ChoicesValueColumn As String)
        ' The ByRef values are sent to the service and also expected back. Index is input only, so
        ' the reply array starts with Name.
        Dim results() As Object = Me.Invoke("FilterElement", New Object() {Index, Name, ValueName, Type, Choices, ChoicesTableName, ChoicesNameColumn, ChoicesValueColumn})
        ' This operation is a Sub, so the reply holds no return value and its seven entries map in
        ' order: Name 0, ValueName 1, Type 2, Choices 3, ChoicesTableName 4, ChoicesNameColumn 5,
        ' ChoicesValueColumn 6.
        Name = CType(results(0),String)
        ValueName = CType(results(1),String)
        Type = CType(results(2),Integer)
        Choices = CType(results(3),System.Data.DataSet)
        ChoicesTableName = CType(results(4),String)
        ChoicesNameColumn = CType(results(5),String)
        ChoicesValueColumn = CType(results(6),String)
    End Sub
    
    '''<remarks/>
    Public Function BeginFilterElement(ByVal Index As Long, ByVal Name As String, ByVal ValueName As String, ByVal Type As Integer, ByVal Choices As System.Data.DataSet, ByVal ChoicesTableName As String, ByVal ChoicesNameColumn As String, ByVal ChoicesValueColumn As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Begin form takes the in-out values ByVal because it cannot write back to them. Their
        ' returned values are delivered only by EndFilterElement.
        Return Me.BeginInvoke("FilterElement", New Object() {Index, Name, ValueName, Type, Choices, ChoicesTableName, ChoicesNameColumn, ChoicesValueColumn}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndFilterElement(ByVal asyncResult As System.IAsyncResult, ByRef Name As String, ByRef ValueName As String, ByRef Type As Integer, ByRef Choices As System.Data.DataSet, ByRef ChoicesTableName As String, ByRef ChoicesNameColumn As String, ByRef ChoicesValueColumn As String)
        ' Writes the seven returned values into the caller's ByRef variables using the same index
        ' order as the synchronous FilterElement.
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
        ' No arguments; the single string result is returned as sent, Nothing included.
        Dim results() As Object = Me.Invoke("ReportName", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginReportName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ReportName", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndReportName(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FilterElementCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FilterElementCount() As Long
        ' The count arrives as xs:long, matching the Long Index taken by FilterElement.
        Dim results() As Object = Me.Invoke("FilterElementCount", New Object(-1) {})
        ' The Long returned here is the number FilterElement indexes against. Which index range
        ' the service accepts is decided by the service.
        Return CType(results(0),Long)
    End Function
    
    '''<remarks/>
    Public Function BeginFilterElementCount(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("FilterElementCount", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndFilterElementCount(ByVal asyncResult As System.IAsyncResult) As Long
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Long)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Validate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Validate() As Boolean
        ' The service gives the verdict; nothing is checked on the client.
        Dim results() As Object = Me.Invoke("Validate", New Object(-1) {})
        ' CType converts the boxed Boolean; an exception from the service arrives before this line
        ' runs.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BeginValidate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Validate", New Object(-1) {}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndValidate(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Init", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub Init(ByVal ConnectionString As String)
        ' The connection string is passed through as given; the client does not parse or check it.
        Me.Invoke("Init", New Object() {ConnectionString})
    End Sub
    
    '''<remarks/>
    Public Function BeginInit(ByVal ConnectionString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Init", New Object() {ConnectionString}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Sub EndInit(ByVal asyncResult As System.IAsyncResult)
        ' Completes Init; any fault the service raised while handling the string is thrown here.
        Me.EndInvoke(asyncResult)
    End Sub
End Class
