Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class CreateOrEditAudiogram
    Inherits Global.System.Web.UI.UserControl

    '''<summary>
    '''Control f2s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f2s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f2s9nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f2s9nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f2s10nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f2s10nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f2s11nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f2s11nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s2nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s2nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s3nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s3nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s4nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s4nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s5nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s5nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s6nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s6nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s7nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s7nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s9nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s9nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s10nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s10nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f3s11nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f3s11nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s2nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s2nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s3nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s3nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s4nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s4nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s5nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s5nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s6nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s6nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s7nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s7nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s9nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s9nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s10nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s10nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f4s11nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f4s11nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s2nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s2nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s3nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s3nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s4nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s4nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s5nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s5nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s6nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s6nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s7nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s7nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s9nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s9nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s10nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s10nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f5s11nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f5s11nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s2nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s2nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s3nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s3nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s4nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s4nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s5nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s5nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s6nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s6nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s7nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s7nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s9nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s9nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s10nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s10nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f6s11nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f6s11nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s2nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s2nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s3nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s3nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s4nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s4nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s5nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s5nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s6nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s6nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s7nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s7nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s9nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s9nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s10nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s10nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f7s11nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f7s11nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s2nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s2nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s3nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s3nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s4nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s4nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s5nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s5nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s6nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s6nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s7nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s7nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s9nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s9nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s10nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s10nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f8s11nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f8s11nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f9s2nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f9s2nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f9s3nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f9s3nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f9s4nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f9s4nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f9s5nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f9s5nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f9s6nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f9s6nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f9s7nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f9s7nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control f9s8nr.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents f9s8nr As Global.System.Web.UI.HtmlControls.HtmlInputHidden

End Class
End Namespace
