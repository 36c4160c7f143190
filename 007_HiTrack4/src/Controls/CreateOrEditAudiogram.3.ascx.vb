Imports System.Web.UI

Namespace Controls
Partial Public Class CreateOrEditAudiogram
    Inherits System.Web.UI.UserControl

#Region " Serialization "

    ''' <summary>
    ''' ASP.NET fills each of these fields from the control in the .ascx markup whose runat="server"
    ''' id matches the field name and whose type matches. If a field is renamed without changing
    ''' that id, it stays Nothing and the first use of .Value throws. The f#s# names form a pattern
    ''' that the markup and any page script must repeat exactly.
    ''' </summary>
    Protected WithEvents f7s7 As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' The f7 names here start at s7, while the f8 to f11 rows start at s2. Each suffix must match
    ''' a markup id exactly, so a new field needs two things: a declaration here and a
    ''' runat="server" hidden input in the markup with the same id.
    ''' </summary>
    Protected WithEvents f7s8 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f7s9 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f7s10 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f7s11 As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' These fields must stay Protected rather than Private, because the class generated from the
    ''' .ascx derives from this one and assigns them. WithEvents allows a method to attach to
    ''' ServerChange through a Handles clause. HtmlInputHidden raises that event on postback when
    ''' the posted value differs from the value saved in view state.
    ''' </summary>
    Protected WithEvents f8s2 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s3 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s4 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s5 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s6 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s7 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s8 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s9 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s10 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f8s11 As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' Each hidden input sends its Value to the browser as text and reads it back on postback. The
    ''' server therefore sees whatever string the page's script last wrote, and any numeric use has
    ''' to convert that string.
    ''' </summary>
    Protected WithEvents f9s2 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s3 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s4 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s5 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s6 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s7 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s8 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s9 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s10 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f9s11 As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' Each of the rows f8 through f11 runs from s2 to s11, which gives ten fields per row. An id
    ''' built from a row and a column, such as row 10 and column 4 giving f10s4, only matches a
    ''' field when it falls inside these bounds.
    ''' </summary>
    Protected WithEvents f10s2 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s3 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s4 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s5 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s6 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s7 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s8 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s9 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s10 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f10s11 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s2 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s3 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s4 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s5 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s6 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s7 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s8 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s9 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s10 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f11s11 As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' The sym fields use the suffixes 2 to 11, which is the same range as the s suffixes of the f8
    ''' to f11 rows. That makes ten fields, from sym2 to sym11.
    ''' </summary>
    Protected WithEvents sym2 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym3 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym4 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym5 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym6 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym7 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym8 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym9 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym10 As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents sym11 As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' In these names the column number sits between the row and the nr ending, as in f1s5nr. An id
    ''' assembled only as "f" &amp; 1 &amp; "s" &amp; 5 gives f1s5, which names no field here, so
    ''' the nr ending has to be appended. There are ten fields, from f1s2nr to f1s11nr.
    ''' </summary>
    Protected WithEvents f1s2nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s3nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s4nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s5nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s6nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s7nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s8nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s9nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s10nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f1s11nr As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' The f2 fields with the nr ending in this region run from s2 to s7.
    ''' </summary>
    Protected WithEvents f2s2nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f2s3nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f2s4nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f2s5nr As System.Web.UI.HtmlControls.HtmlInputHidden

    Protected WithEvents f2s6nr As System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' Like every field above, this one is Nothing while the constructor runs. It is assigned when
    ''' the generated class builds the control tree, which happens before Init. Code in Page_Load
    ''' and later phases therefore sees it set, as long as the markup id matches.
    ''' </summary>
    Protected WithEvents f2s7nr As System.Web.UI.HtmlControls.HtmlInputHidden

#End Region

End Class

End Namespace
