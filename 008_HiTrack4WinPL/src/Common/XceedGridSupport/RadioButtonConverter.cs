/*
 * Reports a radio button as checked when the bound value, parsed as an integer, equals the integer
 * in the converter parameter; going back, it passes that parameter to the source unchanged.
 */
using System;
using System.Windows.Data;
using System.Globalization;
using Xceed.Wpf.DataGrid;

namespace HiTrack_4_Win_PL.Common.XceedGridSupport {   
    public class RadioButtonConverter : IValueConverter {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            int choice = 0;
            // A null value reports checked. Otherwise the parameter must parse as an int, or
            // Int32.Parse throws FormatException.
            if (value != null)
            {
                choice = Int32.Parse(parameter.ToString());
                return choice == Int32.Parse(value.ToString());
            }
            else
                return true;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return parameter;    // return which radio button to set checked to.
        }
    }
}
