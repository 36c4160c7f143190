Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class EditHearingDisposition

    '''<summary>
    '''Control lblEar: the ear this entry is for.
    '''</summary>
    Public WithEvents lblEar As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control ddHDDegree: degree of loss.
    '''</summary>
    Public WithEvents ddHDDegree As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control lckTypeOfLoss: type of loss.
    '''</summary>
    Public WithEvents lckTypeOfLoss As Global.HiTrack_4.Controls.LockableDDL

    '''<summary>
    '''Control lckConfigurationOfLoss: configuration of loss.
    '''</summary>
    Public WithEvents lckConfigurationOfLoss As Global.HiTrack_4.Controls.LockableDDL

    '''<summary>
    '''Control lckAudiologist: the audiologist who confirmed the loss.
    '''</summary>
    Public WithEvents lckAudiologist As Global.HiTrack_4.Controls.LockableDDL

    '''<summary>
    '''Control cbConfirmed: confirmed loss.
    '''</summary>
    Public WithEvents cbConfirmed As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''Control Label5: caption of the confirmed date.
    '''</summary>
    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DateConfirmed.
    '''</summary>
    Public WithEvents DateConfirmed As Global.HiTrack_4.Controls.HTDateBox

    '''<summary>
    '''Control DateEvaluated.
    '''</summary>
    Public WithEvents DateEvaluated As Global.HiTrack_4.Controls.HTDateBox
End Class
End Namespace
