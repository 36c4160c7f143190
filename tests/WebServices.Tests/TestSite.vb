Imports System.Collections.Specialized
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.SessionState

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the services find in a request: an HttpContext with a Session (their state lives there), the
' settings of the test folder's Web.config (as the site's gives them; HT4_TEST_SERVER replaces the
' database server 127.0.0.1,1433) and the seeded facility and administrator of the databases that
' stubs/SqlServer serves.
Public Module TestSite
    Public ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Public ReadOnly AdminId As New Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6")
    Public ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")

    Private mServerSet As Boolean

    ' Starts a request in a new session, or in the session whose items are given. The test folder is
    ' the site's root (Mono's System.Web then reads its Web.config as a hosted application's).
    Public Function NewRequest(Optional ByVal items As SessionStateItemCollection = Nothing) As SessionStateItemCollection
        If items Is Nothing Then items = New SessionStateItemCollection()
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        AppDomain.CurrentDomain.SetData(".appPath", AppDomain.CurrentDomain.BaseDirectory)
        AppDomain.CurrentDomain.SetData(".:!MonoAspNetHostedApp!:.", "yes")
        Dim ctx As New HttpContext(New TestRequest())
        SessionStateUtility.AddHttpSessionStateToContext(ctx, New HttpSessionStateContainer("test", items, New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionStateMode.InProc, False))
        HttpContext.Current = ctx
        UseTestServer()
        Return items
    End Function

    Public Function Setting(ByVal key As String) As String
        If HttpContext.Current Is Nothing Then NewRequest()
        Return System.Web.Configuration.WebConfigurationManager.AppSettings(key)
    End Function

    ' The settings collection is read-only; it is opened to put the test server in.
    Private Sub UseTestServer()
        If mServerSet Then Return
        mServerSet = True
        Dim server As String = Environment.GetEnvironmentVariable("HT4_TEST_SERVER")
        If String.IsNullOrEmpty(server) Then Return
        Dim settings As NameValueCollection = System.Web.Configuration.WebConfigurationManager.AppSettings
        Dim read_only As FieldInfo = GetType(NameObjectCollectionBase).GetField("_readOnly", BindingFlags.NonPublic Or BindingFlags.Instance)
        read_only.SetValue(settings, False)
        settings("WSConnectionString") = settings("WSConnectionString").Replace("127.0.0.1,1433", server)
    End Sub

    ' A request to the site in the test folder.
    Private Class TestRequest
        Inherits SimpleWorkerRequest

        Public Sub New()
            MyBase.New("/", AppDomain.CurrentDomain.BaseDirectory, "service.asmx", "", New StringWriter())
        End Sub

        Public Overrides Function MapPath(ByVal virtualPath As String) As String
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, virtualPath.TrimStart("/"c))
        End Function
    End Class

    ' The password as the Merge Companion sends it (DES with the companion's key and IV).
    Public Function CompanionPassword(ByVal password As String) As Byte()
        Dim key As Byte() = {&H11, &H22, &H33, &H44, &H55, &H66, &H77, &H88}
        Dim iv As Byte() = {&H21, &H32, &H43, &H54, &H65, &H76, &H87, &H98}
        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(password)
        Return New DESCryptoServiceProvider().CreateEncryptor(key, iv).TransformFinalBlock(bytes, 0, bytes.Length)
    End Function

    ' Runs SQL with parameters on the main database (fixture rows the tests need).
    Public Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Using cnn As New SqlClient.SqlConnection(Setting("WSConnectionString"))
            cnn.Open()
            Dim cmd As New SqlClient.SqlCommand(sql, cnn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Module
