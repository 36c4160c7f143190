/*
 * Grid value converter that returns, for an Xceed DataRow, the ToString of its Letter_Copy_id
 * cell, and for any other value that value formatted with the current culture.
 */
namespace HiTrack_4_Win_PL.Common.XceedGridSupport {   
    using Xceed.Wpf.DataGrid;
  using System.Globalization;
  using Xceed.Wpf.DataGrid.Converters;

  public class IDConverter : StringFormatConverter {
    public override object Convert( object value, System.Type targetType, object parameter, CultureInfo culture )
    {
        DataRow row = value as DataRow;

        if( row != null ) {
            return row.Cells["Letter_Copy_id"].ToString(); 
        } else {
            return string.Format( CultureInfo.CurrentCulture, "{0}", value );
        }

     } // Convert(object, Type, object, CultureInfo)
  }
}
