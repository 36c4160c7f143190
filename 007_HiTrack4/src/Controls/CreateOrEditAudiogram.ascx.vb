Imports HiTrack_4.Reports
Imports HiTrack_4.BusinessLayer
Imports System.Data.SqlClient
Imports System.Web
Imports HiTrack_4.Utils

Namespace Controls

    Partial Public Class CreateOrEditAudiogram
        Inherits System.Web.UI.UserControl

        ''' <summary>
        ''' Hidden input values come back as strings posted by the browser and can be changed on the
        ''' client. Any numeric use needs parsing and a check for an empty string.
        ''' </summary>
        Protected WithEvents ClearToPost As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents TitleLbl As System.Web.UI.WebControls.Label
        ''' <summary>
        ''' These fields lack WithEvents, so no Handles clause can attach to their events.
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
        ''' These arrays are declared without bounds, so they stay Nothing until sized with ReDim.
        ''' Indexing one before that throws NullReferenceException.
        ''' </summary>
        Private ffs(,) As String
        Private ffsnr(,) As String
        Private ss() As String
        ''' <summary>
        ''' Eleven matches the eleven f-prefixed rows of hidden inputs. Changing this constant alone
        ''' puts it out of step with the fixed control declarations.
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
        ''' Eleven rows of eleven hidden inputs, one field per grid cell. Each field name must match
        ''' a control ID in the .ascx markup, or ASP.NET leaves the field Nothing.
        ''' </summary>
        Protected WithEvents f1s1, f1s2, f1s3, f1s4, f1s5, f1s6, f1s7, f1s8, f1s9, f1s10, f1s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s1, f2s2, f2s3, f2s4, f2s5, f2s6, f2s7, f2s8, f2s9, f2s10, f2s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s1, f3s2, f3s3, f3s4, f3s5, f3s6, f3s7, f3s8, f3s9, f3s10, f3s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s1, f4s2, f4s3, f4s4, f4s5, f4s6, f4s7, f4s8, f4s9, f4s10, f4s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s1, f5s2, f5s3, f5s4, f5s5, f5s6, f5s7, f5s8, f5s9, f5s10, f5s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s1, f6s2, f6s3, f6s4, f6s5, f6s6, f6s7, f6s8, f6s9, f6s10, f6s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s1, f7s2, f7s3, f7s4, f7s5, f7s6, f7s7, f7s8, f7s9, f7s10, f7s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f8s1, f8s2, f8s3, f8s4, f8s5, f8s6, f8s7, f8s8, f8s9, f8s10, f8s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f9s1, f9s2, f9s3, f9s4, f9s5, f9s6, f9s7, f9s8, f9s9, f9s10, f9s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f10s1, f10s2, f10s3, f10s4, f10s5, f10s6, f10s7, f10s8, f10s9, f10s10, f10s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f11s1, f11s2, f11s3, f11s4, f11s5, f11s6, f11s7, f11s8, f11s9, f11s10, f11s11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents array As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents testCount As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents sym1, sym2, sym3, sym4, sym5, sym6, sym7, sym8, sym9, sym10, sym11 As System.Web.UI.HtmlControls.HtmlInputHidden
        ''' <summary>
        ''' Same 11 by 11 layout as the f-s grid above, with the nr suffix. A cell here uses the
        ''' same row and column indices as its counterpart there.
        ''' </summary>
        Protected WithEvents f1s1nr, f1s2nr, f1s3nr, f1s4nr, f1s5nr, f1s6nr, f1s7nr, f1s8nr, f1s9nr, f1s10nr, f1s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s1nr, f2s2nr, f2s3nr, f2s4nr, f2s5nr, f2s6nr, f2s7nr, f2s8nr, f2s9nr, f2s10nr, f2s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s1nr, f3s2nr, f3s3nr, f3s4nr, f3s5nr, f3s6nr, f3s7nr, f3s8nr, f3s9nr, f3s10nr, f3s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s1nr, f4s2nr, f4s3nr, f4s4nr, f4s5nr, f4s6nr, f4s7nr, f4s8nr, f4s9nr, f4s10nr, f4s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s1nr, f5s2nr, f5s3nr, f5s4nr, f5s5nr, f5s6nr, f5s7nr, f5s8nr, f5s9nr, f5s10nr, f5s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s1nr, f6s2nr, f6s3nr, f6s4nr, f6s5nr, f6s6nr, f6s7nr, f6s8nr, f6s9nr, f6s10nr, f6s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s1nr, f7s2nr, f7s3nr, f7s4nr, f7s5nr, f7s6nr, f7s7nr, f7s8nr, f7s9nr, f7s10nr, f7s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f8s1nr, f8s2nr, f8s3nr, f8s4nr, f8s5nr, f8s6nr, f8s7nr, f8s8nr, f8s9nr, f8s10nr, f8s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f9s1nr, f9s2nr, f9s3nr, f9s4nr, f9s5nr, f9s6nr, f9s7nr, f9s8nr, f9s9nr, f9s10nr, f9s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f10s1nr, f10s2nr, f10s3nr, f10s4nr, f10s5nr, f10s6nr, f10s7nr, f10s8nr, f10s9nr, f10s10nr, f10s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f11s1nr, f11s2nr, f11s3nr, f11s4nr, f11s5nr, f11s6nr, f11s7nr, f11s8nr, f11s9nr, f11s10nr, f11s11nr As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents getTitle As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents TestSelected As System.Web.UI.HtmlControls.HtmlInputHidden

        Private designerPlaceholderDeclaration As System.Object

    End Class

End Namespace
