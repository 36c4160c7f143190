' Allocates the control's string grids and frequency table for each new instance, and declares the
' hidden form inputs that the markup binds to by ID. Option Strict On forbids implicit narrowing
' and late binding in this part, so text read from these inputs must be converted explicitly
' before it is used as a number. Every grid's width comes from fre_num, so changing that value
' resizes them all at construction.
Option Strict On


Namespace Controls
    Partial Public Class CreateOrEditAudiogram
        Inherits System.Web.UI.UserControl

        ''' <summary>
        ''' ASP.NET creates a new control instance for each request, so these arrays start fresh and
        ''' filled with Nothing every time; between postbacks, only what the hidden inputs carry
        ''' survives.
        ''' </summary>
        Public Sub New()
            ' VB array bounds are upper indexes, not lengths: rows 0 to 11 give 12 rows, and
            ' columns 0 to fre_num - 1 give fre_num columns. If fre_num is 11, the grid is 12 by
            ' 11, which is 132 cells.
            ffs = New String(11, fre_num - 1) {}
            ' Has the same shape as ffs, so one (row, column) pair addresses matching cells in
            ' both grids.
            ffsnr = New String(11, fre_num - 1) {}
            ' Holds one entry per grid column, indexed 0 to fre_num - 1.
            ss = New String(fre_num - 1) {}
            ' Holds eleven ascending values at indexes 0 to 10. Index i here matches column i of
            ' the grids only when fre_num is 11, and any index past 10 throws
            ' IndexOutOfRangeException.
            freq_values = New Integer() {125, 250, 500, 750, 1000, 1500, 2000, 3000, 4000, 6000, 8000}
            ' Has the same 12 by fre_num shape as ffs and ffsnr.
            fs = New String(11, fre_num - 1) {}
            ' Has the same shape as fs, so paired cells share indexes.
            fsnr = New String(11, fre_num - 1) {}
        End Sub

#Region "Web Form Designer Generated Code"


        ''' <summary>
        ''' Each field name must equal the id of a runat="server" hidden input in the markup, or the
        ''' field stays Nothing. Value holds the string the browser posts back. WithEvents allows
        ''' handlers to attach with Handles clauses.
        ''' </summary>
        Protected WithEvents f1s2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s3 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s7 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s8 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f1s11 As System.Web.UI.HtmlControls.HtmlInputHidden


        ''' <summary>
        ''' The second group repeats the s2 to s11 suffixes of the first group.
        ''' </summary>
        Protected WithEvents f2s2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s3 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s7 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s8 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f2s11 As System.Web.UI.HtmlControls.HtmlInputHidden


        ''' <summary>
        ''' The third group also runs from s2 to s11.
        ''' </summary>
        Protected WithEvents f3s2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s3 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s7 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s8 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f3s11 As System.Web.UI.HtmlControls.HtmlInputHidden


        ''' <summary>
        ''' The fourth group also runs from s2 to s11.
        ''' </summary>
        Protected WithEvents f4s2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s3 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s7 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s8 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f4s11 As System.Web.UI.HtmlControls.HtmlInputHidden


        ''' <summary>
        ''' The fifth group also runs from s2 to s11.
        ''' </summary>
        Protected WithEvents f5s2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s3 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s7 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s8 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f5s11 As System.Web.UI.HtmlControls.HtmlInputHidden


        ''' <summary>
        ''' The sixth group also runs from s2 to s11.
        ''' </summary>
        Protected WithEvents f6s2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s3 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s7 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s8 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f6s11 As System.Web.UI.HtmlControls.HtmlInputHidden


        ''' <summary>
        ''' This group stops at s7, so it has five fields where each earlier group has ten.
        ''' </summary>
        Protected WithEvents f7s2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s3 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Protected WithEvents f7s6 As System.Web.UI.HtmlControls.HtmlInputHidden


#End Region

    End Class
End Namespace
