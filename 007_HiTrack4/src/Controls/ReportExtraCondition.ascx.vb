' A pop-up control that edits one filter condition five elements at a time, paging through the
' condition's element list. Page_Load gets the page index and the condition back from session. On
' first load it instead copies the condition being edited, or creates one named "Condition". It
' then pads the list so the current page has five slots and binds the five child controls on first
' load only. Change events and SaveElements write each child's element into slot m_Page * 5 +
' position. Next and Previous save, move the page and rebind, while OK and Cancel clear session
' keys and write script that closes the window.
Namespace Controls
Public MustInherit Class ReportExtraCondition
    Inherits System.Web.UI.UserControl
    ''' <summary>
    ''' Zero-based page index, held in session under "PageNumber" between requests because the field
    ''' starts over on each request.
    ''' </summary>
    Private m_Page As Integer
    ''' <summary>
    ''' Read back from session under "AdvRptCondition" on every postback, so all handlers work on
    ''' the object stored there.
    ''' </summary>
    Private m_Condition As HiTrack_4_Reports.Reports.FilterCondition

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' InitMemberVariables must run first because resizing and binding both need m_Page and
    ''' m_Condition. Resizing must come before binding so that every index on the current page
    ''' exists.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' On an invalid session this returns with m_Condition still Nothing, so each button
        ' handler repeats the same check before touching it.
        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Return
        End If

        InitMemberVariables()
        ResizeConditionElements()

        If Not IsPostBack Then
            PopulateElements()
        End If
    End Sub

    Private Sub PopulateElements()
        ' Page 1 reads slots 5 to 9, and page 0 reads slots 0 to 4. A slot can hold Nothing when
        ' padding created it.
        CType(FindControl("ReportElement1"), ReportElement).Element = m_Condition.arrFilterElements(m_Page * 5)
        CType(FindControl("ReportElement2"), ReportElement).Element = m_Condition.arrFilterElements(m_Page * 5 + 1)
        CType(FindControl("ReportElement3"), ReportElement).Element = m_Condition.arrFilterElements(m_Page * 5 + 2)
        CType(FindControl("ReportElement4"), ReportElement).Element = m_Condition.arrFilterElements(m_Page * 5 + 3)
        CType(FindControl("ReportElement5"), ReportElement).Element = m_Condition.arrFilterElements(m_Page * 5 + 4)
    End Sub
    Private Sub UpdateElements()
        CType(FindControl("ReportElement1"), ReportElement).Update()
        CType(FindControl("ReportElement2"), ReportElement).Update()
        CType(FindControl("ReportElement3"), ReportElement).Update()
        CType(FindControl("ReportElement4"), ReportElement).Update()
        CType(FindControl("ReportElement5"), ReportElement).Update()
    End Sub
    ''' <summary>
    ''' The paging handlers call these in order: Clear, then Populate, then Update, so each child
    ''' shows the new page's elements.
    ''' </summary>
    Private Sub ClearElements()
        CType(FindControl("ReportElement1"), ReportElement).Clear()
        CType(FindControl("ReportElement2"), ReportElement).Clear()
        CType(FindControl("ReportElement3"), ReportElement).Clear()
        CType(FindControl("ReportElement4"), ReportElement).Clear()
        CType(FindControl("ReportElement5"), ReportElement).Clear()
    End Sub
    ''' <summary>
    ''' The slot mapping matches PopulateElements, so saving then repopulating the same page gives
    ''' back the same elements.
    ''' </summary>
    Private Sub SaveElements()
        m_Condition.arrFilterElements(m_Page * 5) = CType(FindControl("ReportElement1"), ReportElement).Element
        m_Condition.arrFilterElements(m_Page * 5 + 1) = CType(FindControl("ReportElement2"), ReportElement).Element
        m_Condition.arrFilterElements(m_Page * 5 + 2) = CType(FindControl("ReportElement3"), ReportElement).Element
        m_Condition.arrFilterElements(m_Page * 5 + 3) = CType(FindControl("ReportElement4"), ReportElement).Element
        m_Condition.arrFilterElements(m_Page * 5 + 4) = CType(FindControl("ReportElement5"), ReportElement).Element
    End Sub
    Private Sub ResizeConditionElements()
        ' For m_Page = 2 the list is padded to 15 entries with Nothing. An already longer list is
        ' left as it is, because this never shrinks it.
        Dim NewSize As Integer = (m_Page + 1) * 5
        While m_Condition.arrFilterElements.Count < NewSize
            m_Condition.arrFilterElements.Add(Nothing)
        End While
    End Sub

    Private Sub InitMemberVariables()
        ' Session.Add replaces any existing key, so reopening the pop-up always starts at page 0.
        If Not IsPostBack Then
            m_Page = 0
            Session.Add("PageNumber", m_Page)

            If Common.IsInSession(Session, "EditCondition") Then
                ' Edits go to the value returned by Copy, not to the object stored under
                ' "EditCondition".
                m_Condition = Session("EditCondition").Copy()
            Else
                m_Condition = New HiTrack_4_Reports.Reports.FilterCondition
                m_Condition.Name = "Condition"
            End If

            tbName.Text = m_Condition.Name
            Session.Add("AdvRptCondition", m_Condition)
        Else
            m_Page = CType(Session("PageNumber"), Integer)
            m_Condition = CType(Session("AdvRptCondition"), HiTrack_4_Reports.Reports.FilterCondition)
        End If

        ' The label is one-based: page index 0 shows as 1.
        lblPageNumber.Text = m_Page + 1
    End Sub

    Private Sub CleanupSessionVariables()
        ' An empty condition is dropped from session, but a non-empty one stays for the opener.
        ' The page number is always dropped.
        If m_Condition.isEmpty() Then
            Session.Remove("AdvRptCondition")
        End If
        Session.Remove("PageNumber")
    End Sub

    Private Sub ReportElement1_ElementChanged(ByVal Element As HiTrack_4_Reports.Reports.FilterElement) Handles ReportElement1.ElementChanged
        m_Condition.arrFilterElements(m_Page * 5) = Element
    End Sub
    Private Sub ReportElement2_ElementChanged(ByVal Element As HiTrack_4_Reports.Reports.FilterElement) Handles ReportElement2.ElementChanged
        m_Condition.arrFilterElements(m_Page * 5 + 1) = Element
    End Sub
    Private Sub ReportElement3_ElementChanged(ByVal Element As HiTrack_4_Reports.Reports.FilterElement) Handles ReportElement3.ElementChanged
        m_Condition.arrFilterElements(m_Page * 5 + 2) = Element
    End Sub
    Private Sub ReportElement4_ElementChanged(ByVal Element As HiTrack_4_Reports.Reports.FilterElement) Handles ReportElement4.ElementChanged
        m_Condition.arrFilterElements(m_Page * 5 + 3) = Element
    End Sub
    Private Sub ReportElement5_ElementChanged(ByVal Element As HiTrack_4_Reports.Reports.FilterElement) Handles ReportElement5.ElementChanged
        m_Condition.arrFilterElements(m_Page * 5 + 4) = Element
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Return
        End If

        CleanupSessionVariables()

        ' Cancel removes the condition even when it is not empty, so nothing is handed back.
        Session.Remove("EditCondition")
        Session.Remove("AdvRptCondition")
        Dim close As String = "<script language='javascript'>window.close();</script>"
        Response.Write(close)
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Return
        End If

        'store the element that has been changed yet not get to the ElementChanged event
        SaveElements()
        CleanupSessionVariables()

        ' The name is set after cleanup, but this is the same object that stays in session when
        ' the condition was not empty.
        m_Condition.Name = tbName.Text

        Dim scriptBlock As String = "<script language='javascript'>"
        ' The opener is notified unless the condition was removed as empty and the mode is "new".
        ' A blank new condition therefore just closes. Appending 'a' changes the hidden field's
        ' value, and when appVersion lacks "MSIE" its onchange is called directly.
        If Not (Session("AdvRptCondition") Is Nothing And Session("extraConditionMode") = "new") Then
            scriptBlock += "window.opener.pageBrowser.object('report_launcher_hidConditionChange').value=window.opener.pageBrowser.object('report_launcher_hidConditionChange').value+'a';"
            scriptBlock += "if(navigator.appVersion.indexOf('MSIE') == -1)window.opener.pageBrowser.object('report_launcher_hidConditionChange').onchange();"
        End If
        scriptBlock += "window.close();"
        scriptBlock += "</script>"
        Response.Write(scriptBlock)
    End Sub
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Return
        End If

        'store the element that has been changed yet not get to the ElementChanged event
        SaveElements()

        ' There is no upper limit, so ResizeConditionElements grows the list by five slots for
        ' each new page.
        m_Page += 1
        Session("PageNumber") = m_Page
        ResizeConditionElements()
        ClearElements()
        PopulateElements()
        UpdateElements()

        lblPageNumber.Text = m_Page + 1
    End Sub
    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)
        If Common.ValidateSessionForPopUp(False, sessionContext, Response) = False Then
            Return
        End If

        'store the element that has been changed yet not get to the ElementChanged event
        SaveElements()
        ' The page is clamped at 0, so no resize is needed: every earlier page's slots already
        ' exist.
        m_Page -= 1
        If (m_Page < 0) Then
            m_Page = 0
        End If
        Session("PageNumber") = m_Page
        ClearElements()
        PopulateElements()
        UpdateElements()

        lblPageNumber.Text = m_Page + 1
    End Sub

End Class
End Namespace
