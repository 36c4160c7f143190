Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Proxy for the WSImporter SOAP service. The binding name and namespace must match the
''' service's WSDL, or the server will not recognise the requests. DebuggerStepThrough makes the
''' debugger step over these members, so breakpoints belong in the calling code.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="WSImporterSoap", [Namespace]:="http://tempuri.org/")>  _
Public Class WSImporter
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' The endpoint is fixed per instance, so every call made through this object goes to the
    ''' same URL. Only the Url property can redirect it later.
    ''' </summary>
    Public Sub New(ByVal URL As String)
        ' VB requires the base constructor call to come first, and the Url property set on the
        ' next line belongs to that base class.
        MyBase.New
        ' This constructor does no checking of its own on the address, so callers must pass the
        ' full endpoint of the service and not just a host name.
        Me.Url = URL
    End Sub
    
    ''' <summary>
    ''' Every operation uses Literal, Wrapped document style. The method name and each parameter
    ''' name become XML element names, so renaming either here makes the service stop matching
    ''' the request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Validate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function Validate() As Boolean
        ' An empty array sends a request with no parameters. Invoke returns the return value
        ' at index 0, and a SOAP fault surfaces as a SoapException instead of a False result.
        Dim results() As Object = Me.Invoke("Validate", New Object(-1) {})
        ' Index 0 is the only entry for an operation with a return value and no ByRef parameters,
        ' and CType turns that deserialized Object back into the Boolean the service declared.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Each Begin call must be finished by passing its IAsyncResult to the matching End method,
    ''' which is where the result or any fault is read.
    ''' </summary>
    Public Function BeginValidate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Validate has no arguments, so the same empty array as the synchronous call is sent. The
        ' base class stores asyncState and hands it back through the AsyncState property of the
        ' returned IAsyncResult, so the callback can tell calls apart.
        Return Me.BeginInvoke("Validate", New Object(-1) {}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' EndValidate should be given the IAsyncResult that BeginValidate returned on this same proxy,
    ''' since that object identifies which pending request to complete.
    ''' </summary>
    Public Function EndValidate(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' If the request has not finished yet, EndInvoke waits for it. It then returns the same
        ' results layout that Invoke would have produced.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' This reads index 0 exactly as Validate does, so the synchronous and asynchronous forms
        ' give the same Boolean for the same response.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' database_timeout is a Short, so values above 32767 fail when converted before any
    ''' request is sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Init", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub Init(ByVal guidFacility As System.Guid, ByVal ht_user_id As System.Guid, ByVal ht_user_name As String, ByVal database_timeout As Short)
        ' The arguments are serialized in this array order. The order must match the parameter
        ' list of the attributed method.
        Me.Invoke("Init", New Object() {guidFacility, ht_user_id, ht_user_name, database_timeout})
    End Sub
    
    ''' <summary>
    ''' BeginInit sends the four values in the same order as Init. Init has no return value, so the
    ''' only outcome observed through EndInit is completion or an exception.
    ''' </summary>
    Public Function BeginInit(ByVal guidFacility As System.Guid, ByVal ht_user_id As System.Guid, ByVal ht_user_name As String, ByVal database_timeout As Short, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("Init", New Object() {guidFacility, ht_user_id, ht_user_name, database_timeout}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Init returns nothing, so skipping EndInit would leave a failed Init unnoticed: a failure
    ''' shows up only as an exception from this call.
    ''' </summary>
    Public Sub EndInit(ByVal asyncResult As System.IAsyncResult)
        ' The results array is discarded because it carries no return value or ByRef data for this
        ' operation.
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' The action URI, the Invoke name and the method name all spell the operation
    ''' SetCaputreImportErrorEvent. They have to agree with each other and with the service, so
    ''' changing any one of them breaks this call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCaputreImportErrorEvent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetCaputreImportErrorEvent(ByVal v As Boolean)
        ' The flag is the only argument. The call returns nothing, so the caller learns of a
        ' rejection only through the exception Invoke raises.
        Me.Invoke("SetCaputreImportErrorEvent", New Object() {v})
    End Sub
    
    Public Function BeginSetCaputreImportErrorEvent(ByVal v As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The flag is sent exactly as in the synchronous SetCaputreImportErrorEvent, with the
        ' callback and state passed through untouched.
        Return Me.BeginInvoke("SetCaputreImportErrorEvent", New Object() {v}, callback, asyncState)
    End Function
    
    Public Sub EndSetCaputreImportErrorEvent(ByVal asyncResult As System.IAsyncResult)
        ' Completes the request, and any fault from it is raised here rather than from the Begin
        ' call.
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' This operation is spelled Capture, unlike SetCaputreImportErrorEvent above. Each setter has
    ''' its own action URI and Invoke name, so they cannot be merged into one method without
    ''' changing what the service receives.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCaptureImportStartFinishEvents", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetCaptureImportStartFinishEvents(ByVal v As Boolean)
        ' The single Boolean goes out as the element v. Nothing is returned, so the results array
        ' is not kept.
        Me.Invoke("SetCaptureImportStartFinishEvents", New Object() {v})
    End Sub
    
    Public Function BeginSetCaptureImportStartFinishEvents(ByVal v As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The flag is forwarded unchanged. The only later result is whether
        ' EndSetCaptureImportStartFinishEvents completes or throws.
        Return Me.BeginInvoke("SetCaptureImportStartFinishEvents", New Object() {v}, callback, asyncState)
    End Function
    
    Public Sub EndSetCaptureImportStartFinishEvents(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' This is the third Boolean setter with the same shape. Its action URI, Invoke name and method
    ''' name must agree just as they do for the other two.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCaptureTranslationErrorEvent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SetCaptureTranslationErrorEvent(ByVal v As Boolean)
        ' As with the other setters, only an exception from Invoke shows that the service did not
        ' accept the value.
        Me.Invoke("SetCaptureTranslationErrorEvent", New Object() {v})
    End Sub
    
    Public Function BeginSetCaptureTranslationErrorEvent(ByVal v As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SetCaptureTranslationErrorEvent", New Object() {v}, callback, asyncState)
    End Function
    
    Public Sub EndSetCaptureTranslationErrorEvent(ByVal asyncResult As System.IAsyncResult)
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' strMessage and gidBatchID are ByRef. Their current values are sent in the request, and
    ''' the service's values come back and overwrite them.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ImportData(ByVal strSourceFileName As String, ByVal intDataSourceID As Short, ByVal intDataSourceMergeLevel As Short, ByRef strMessage As String, ByRef gidBatchID As System.Guid, ByVal strOriginalSourceFileName As String) As Boolean
        ' The results array holds the return value first, then the ByRef parameters in
        ' declaration order: index 0 is the success flag, 1 is strMessage and 2 is gidBatchID.
        ' Inserting or reordering a ByRef parameter shifts these indices.
        Dim results() As Object = Me.Invoke("ImportData", New Object() {strSourceFileName, intDataSourceID, intDataSourceMergeLevel, strMessage, gidBatchID, strOriginalSourceFileName})
        ' strMessage is overwritten even when the success flag at index 0 is False, so after any
        ' completed call it holds the service's text and no longer the caller's input.
        strMessage = CType(results(1),String)
        ' If Invoke throws, execution never reaches these assignments, and the caller's strMessage
        ' and gidBatchID keep the values they had before the call.
        gidBatchID = CType(results(2),System.Guid)
        ' The flag is returned only after both ByRef values have been copied out, so a caller that
        ' reads the message after a False result sees the text from this same response.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The ByRef parameters are passed by value here because they are only sent. The updated
    ''' values come back through EndImportData.
    ''' </summary>
    Public Function BeginImportData(ByVal strSourceFileName As String, ByVal intDataSourceID As Short, ByVal intDataSourceMergeLevel As Short, ByVal strMessage As String, ByVal gidBatchID As System.Guid, ByVal strOriginalSourceFileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' strMessage and gidBatchID are still sent as inputs here, just as in ImportData, so the
        ' service receives the same six values in the same order.
        Return Me.BeginInvoke("ImportData", New Object() {strSourceFileName, intDataSourceID, intDataSourceMergeLevel, strMessage, gidBatchID, strOriginalSourceFileName}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' The indices match the synchronous ImportData: 0 is the result, 1 is the message and 2 is
    ''' the batch id.
    ''' </summary>
    Public Function EndImportData(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String, ByRef gidBatchID As System.Guid) As Boolean
        ' EndInvoke gives back the same three-entry layout as Invoke, because the request and
        ' response are built from the same ImportData operation.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        strMessage = CType(results(1),String)
        ' If EndInvoke throws, neither ByRef argument is assigned, and the caller's variables keep
        ' whatever they held before.
        gidBatchID = CType(results(2),System.Guid)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' This follows the same pattern as ImportData with one ByRef value: index 0 is the success
    ''' flag and index 1 is the message. Both numeric arguments are Short. An Integer from the
    ''' strategy lookups below must fit in -32768 to 32767, otherwise converting it with CShort
    ''' throws OverflowException before any request is sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadTranslationRules", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadTranslationRules(ByVal intImportDataModel As Short, ByVal intStrategy As Short, ByRef strMessage As String) As Boolean
        ' strMessage is sent as the third input, so whatever the caller put in it reaches the
        ' service along with the model and strategy.
        Dim results() As Object = Me.Invoke("LoadTranslationRules", New Object() {intImportDataModel, intStrategy, strMessage})
        ' The message is replaced even when the result is False. Callers that check the Boolean
        ' first still find the service's text in strMessage.
        strMessage = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' strMessage is only sent here. The text the service returns is read back through
    ''' EndLoadTranslationRules.
    ''' </summary>
    Public Function BeginLoadTranslationRules(ByVal intImportDataModel As Short, ByVal intStrategy As Short, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadTranslationRules", New Object() {intImportDataModel, intStrategy, strMessage}, callback, asyncState)
    End Function
    
    Public Function EndLoadTranslationRules(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Index 1 is the message, as in the synchronous call. If EndInvoke throws, strMessage is
        ' left as the caller had it.
        strMessage = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The arguments and the result are Integer, so nothing here narrows them. A result passed on
    ''' as LoadTranslationRules' intStrategy, which is Short, must be converted first, and a value
    ''' such as 40000 would overflow.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSpecificStrategyForDataModel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSpecificStrategyForDataModel(ByVal intDataModel As Integer, ByVal intPrecedence As Integer) As Integer
        Dim results() As Object = Me.Invoke("GetSpecificStrategyForDataModel", New Object() {intDataModel, intPrecedence})
        ' The strategy is the lone return value, so it sits at index 0 with no ByRef entries after
        ' it.
        Return CType(results(0),Integer)
    End Function
    
    Public Function BeginGetSpecificStrategyForDataModel(ByVal intDataModel As Integer, ByVal intPrecedence As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Both Integer arguments are sent in the same order as the synchronous call, data model
        ' first and then precedence.
        Return Me.BeginInvoke("GetSpecificStrategyForDataModel", New Object() {intDataModel, intPrecedence}, callback, asyncState)
    End Function
    
    Public Function EndGetSpecificStrategyForDataModel(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function
    
    ''' <summary>
    ''' This takes only the data model, unlike GetSpecificStrategyForDataModel, which also takes a
    ''' precedence. It returns the same Integer type, so the two results can be compared directly.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCurrentStrategyForDataModel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCurrentStrategyForDataModel(ByVal intDataModel As Integer) As Integer
        Dim results() As Object = Me.Invoke("GetCurrentStrategyForDataModel", New Object() {intDataModel})
        ' Index 0 holds the strategy number returned by the service.
        Return CType(results(0),Integer)
    End Function
    
    Public Function BeginGetCurrentStrategyForDataModel(ByVal intDataModel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCurrentStrategyForDataModel", New Object() {intDataModel}, callback, asyncState)
    End Function
    
    Public Function EndGetCurrentStrategyForDataModel(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Integer)
    End Function
    
    ''' <summary>
    ''' This counter and the ones below return Long, a 64-bit integer. Assigning one to an Integer
    ''' variable throws OverflowException for values above 2147483647.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ErrorsEncountered", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ErrorsEncountered() As Long
        ' The request carries no arguments, so nothing sent here names an import or a batch. The
        ' count depends only on what the service reports for this endpoint.
        Dim results() As Object = Me.Invoke("ErrorsEncountered", New Object(-1) {})
        Return CType(results(0),Long)
    End Function
    
    Public Function BeginErrorsEncountered(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The request is sent with an empty argument array, the same as the synchronous
        ' ErrorsEncountered.
        Return Me.BeginInvoke("ErrorsEncountered", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndErrorsEncountered(ByVal asyncResult As System.IAsyncResult) As Long
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' This reads index 0 as a Long, matching the synchronous form.
        Return CType(results(0),Long)
    End Function
    
    ''' <summary>
    ''' This is another argument-free Long counter with the same request and response shape as
    ''' ErrorsEncountered.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OtherPeopleTranslated", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function OtherPeopleTranslated() As Long
        Dim results() As Object = Me.Invoke("OtherPeopleTranslated", New Object(-1) {})
        Return CType(results(0),Long)
    End Function
    
    Public Function BeginOtherPeopleTranslated(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("OtherPeopleTranslated", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndOtherPeopleTranslated(ByVal asyncResult As System.IAsyncResult) As Long
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Long)
    End Function
    
    ''' <summary>
    ''' This has the same shape as the other counters: no arguments and a Long at index 0.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BabiesTranslated", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function BabiesTranslated() As Long
        Dim results() As Object = Me.Invoke("BabiesTranslated", New Object(-1) {})
        Return CType(results(0),Long)
    End Function
    
    Public Function BeginBabiesTranslated(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("BabiesTranslated", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndBabiesTranslated(ByVal asyncResult As System.IAsyncResult) As Long
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Long)
    End Function
    
    ''' <summary>
    ''' This counter is read exactly like the others. Only the operation name in the attribute and
    ''' in Invoke tells them apart.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RowsTranslated", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RowsTranslated() As Long
        Dim results() As Object = Me.Invoke("RowsTranslated", New Object(-1) {})
        Return CType(results(0),Long)
    End Function
    
    Public Function BeginRowsTranslated(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RowsTranslated", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndRowsTranslated(ByVal asyncResult As System.IAsyncResult) As Long
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Long)
    End Function
    
    ''' <summary>
    ''' This is the last of the Long counters. Its action URI and Invoke name must both read
    ''' RowsImported for the response to be matched.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RowsImported", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RowsImported() As Long
        Dim results() As Object = Me.Invoke("RowsImported", New Object(-1) {})
        Return CType(results(0),Long)
    End Function
    
    Public Function BeginRowsImported(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RowsImported", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Function EndRowsImported(ByVal asyncResult As System.IAsyncResult) As Long
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Long)
    End Function
    
    ''' <summary>
    ''' ClearMergeLog sends nothing and returns nothing. Its effect lies entirely on the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClearMergeLog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub ClearMergeLog()
        ' The results array is ignored because the operation has no return value, but a fault
        ' still surfaces as an exception from this call.
        Me.Invoke("ClearMergeLog", New Object(-1) {})
    End Sub
    
    Public Function BeginClearMergeLog(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("ClearMergeLog", New Object(-1) {}, callback, asyncState)
    End Function
    
    Public Sub EndClearMergeLog(ByVal asyncResult As System.IAsyncResult)
        ' The empty results array is discarded. The call is kept so that a fault raised by the
        ' asynchronous request reaches the caller.
        Me.EndInvoke(asyncResult)
    End Sub
    
    ''' <summary>
    ''' Only the file name is sent, never the file's contents, so filename has to be meaningful to
    ''' the service. gidFacility and strMessage follow it in that order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DecryptHT35TransferFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DecryptHT35TransferFile(ByVal filename As String, ByVal gidFacility As System.Guid, ByRef strMessage As String) As Boolean
        ' strMessage goes out as the third input and comes back at index 1 of the results.
        Dim results() As Object = Me.Invoke("DecryptHT35TransferFile", New Object() {filename, gidFacility, strMessage})
        ' The message is replaced whether or not the Boolean at index 0 reports success. If Invoke
        ' throws, the caller's strMessage is left unchanged.
        strMessage = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    Public Function BeginDecryptHT35TransferFile(ByVal filename As String, ByVal gidFacility As System.Guid, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' strMessage is passed by value here. The updated text is available only through
        ' EndDecryptHT35TransferFile's ByRef parameter.
        Return Me.BeginInvoke("DecryptHT35TransferFile", New Object() {filename, gidFacility, strMessage}, callback, asyncState)
    End Function
    
    Public Function EndDecryptHT35TransferFile(ByVal asyncResult As System.IAsyncResult, ByRef strMessage As String) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' This uses the same index 1 as the synchronous call for the message, and index 0 for the
        ' result.
        strMessage = CType(results(1),String)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' This returns a Guid at index 0 and fills facility_for_file from index 1. The other six
    ''' arguments are inputs only. facility_for_file is also sent as an input, so the caller's
    ''' starting value reaches the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DumpHT4DataIntoHiTrackMergeDatabase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DumpHT4DataIntoHiTrackMergeDatabase(ByVal filename As String, ByVal merge_source As Integer, ByVal merge_level As Short, ByVal preview_only As Boolean, ByVal facility_group_merging As Boolean, ByVal current_user_id As System.Guid, ByRef facility_for_file As System.Guid, ByVal facility_protocol_id As System.Guid) As System.Guid
        ' The eight arguments must stay in the declared order, because the request is built
        ' from this array in sequence.
        Dim results() As Object = Me.Invoke("DumpHT4DataIntoHiTrackMergeDatabase", New Object() {filename, merge_source, merge_level, preview_only, facility_group_merging, current_user_id, facility_for_file, facility_protocol_id})
        ' facility_for_file is overwritten before the return value is read. If Invoke throws, it
        ' keeps the value the caller passed in.
        facility_for_file = CType(results(1),System.Guid)
        ' The returned Guid comes from index 0, separate from facility_for_file, so the two Guids
        ' come back as distinct values.
        Return CType(results(0),System.Guid)
    End Function
    
    ''' <summary>
    ''' facility_for_file is only sent here. Its updated value is returned through
    ''' EndDumpHT4DataIntoHiTrackMergeDatabase.
    ''' </summary>
    Public Function BeginDumpHT4DataIntoHiTrackMergeDatabase(ByVal filename As String, ByVal merge_source As Integer, ByVal merge_level As Short, ByVal preview_only As Boolean, ByVal facility_group_merging As Boolean, ByVal current_user_id As System.Guid, ByVal facility_for_file As System.Guid, ByVal facility_protocol_id As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' All eight values are sent in the same order as the synchronous call, and the callback
        ' and state follow them.
        Return Me.BeginInvoke("DumpHT4DataIntoHiTrackMergeDatabase", New Object() {filename, merge_source, merge_level, preview_only, facility_group_merging, current_user_id, facility_for_file, facility_protocol_id}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' These indices match the synchronous call: 0 is the returned Guid and 1 is
    ''' facility_for_file.
    ''' </summary>
    Public Function EndDumpHT4DataIntoHiTrackMergeDatabase(ByVal asyncResult As System.IAsyncResult, ByRef facility_for_file As System.Guid) As System.Guid
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' If EndInvoke throws, this assignment never runs, and the caller's facility_for_file
        ' keeps its earlier value.
        facility_for_file = CType(results(1),System.Guid)
        Return CType(results(0),System.Guid)
    End Function
End Class
