' Holds the server-side field declarations for a web user control that creates or edits an
' audiogram. The fields fall into three groups: WithEvents page controls (a label, a lockable
' drop-down, two drop-down lists and a save button), many hidden HTML inputs whose values travel
' with each postback, and private working state. That private state is an audiogram business
' object, a session context, string arrays and two constants. Being Partial, this class combines
' at compile time with any other declarations of the same class in the namespace.
Imports HiTrack_4.Reports
Imports HiTrack_4.BusinessLayer
Imports System.Data.SqlClient
Imports System.Web
Imports HiTrack_4.Utils

Namespace Controls

    Partial Public Class CreateOrEditAudiogram
        Inherits System.Web.UI.UserControl

        Protected WithEvents ClearToPost As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents TitleLbl As System.Web.UI.WebControls.Label
        ''' <summary>
        ''' One statement declares twelve hidden inputs, value and s1 through s11, all of the same
        ''' type; without WithEvents, none of them can be named in a Handles clause.
        ''' </summary>
        Protected value, s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Private m_Audiogram As BusinessLayer.Audiogram
        Protected CreateDate As HTDateBox
        Private title As String
        Private audiologist As String
        Private baby_stage As String
        Private TestDesc As String
        Private sc As SessionContext
        Private m_EventTestFreq As BusinessLayer.EventTestFreq
        Private importValue As String
        Private vvalue As String
        ''' <summary>
        ''' These arrays are declared without bounds, so each stays Nothing until it is dimensioned
        ''' with ReDim or assigned.
        ''' </summary>
        Private ffs(,) As String
        Private ffsnr(,) As String
        Private ss() As String
        ''' <summary>
        ''' Eleven matches the count of the f1s1 to f11s1 fields and of the f1s1nr to f11s1nr fields
        ''' below. Being Const, it is fixed at compile time.
        ''' </summary>
        Private Const fre_num As Integer = 11
        Private freq_values() As Integer
        Private fs(,) As String
        Private fsnr(,) As String
        Private Const sym_num As Integer = 10

        Protected WithEvents lckAudiologist As LockableDDL
        Protected WithEvents ddlStage As System.Web.UI.WebControls.DropDownList
        Protected WithEvents ddlTestDesc As System.Web.UI.WebControls.DropDownList
        Protected WithEvents btnSaveAudiogram As System.Web.UI.WebControls.Button

        ''' <summary>
        ''' Eleven hidden inputs numbered 1 to 11; WithEvents lets event handlers bind to them with
        ''' Handles clauses.
        ''' </summary>
        Protected WithEvents f1s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f8s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f9s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f10s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f11s1 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents array As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents testCount As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents sym1 As System.Web.UI.HtmlControls.HtmlInputHidden
        ''' <summary>
        ''' The nr counterparts of the fields above, again numbered 1 to 11, so each index has one
        ''' plain and one nr field.
        ''' </summary>
        Protected WithEvents f1s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f8s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f9s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f10s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f11s1nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents getTitle As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents TestSelected As System.Web.UI.HtmlControls.HtmlInputHidden

        Private designerPlaceholderDeclaration As System.Object

    End Class

End Namespace
