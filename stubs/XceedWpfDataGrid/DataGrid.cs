// A compile-only stand-in for the Xceed WPF DataGrid (Xceed.Wpf.DataGrid): the types and members
// 008's baby list and letter grids call, written from those callers. WPF does not run on Mono, so
// nothing here is exercised at run time; members keep plain state so the code reads as it would.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace Xceed.Wpf.DataGrid
{
	public static class Licenser
	{
		public static string LicenseKey { get; set; }
	}

	public enum ItemScrollingBehavior { Immediate, Deferred }
	public enum NavigationBehavior { None, RowOnly, RowOrCell, CellOnly }
	public enum AutoFilterMode { None, And, Or }
	public enum DistinctValuesConstraint { All, Filtered }

	public struct ColumnWidth
	{
		public double Value;
		public ColumnWidth(double value) { Value = value; }
		public static implicit operator ColumnWidth(double value) { return new ColumnWidth(value); }
		public static explicit operator ColumnWidth(int value) { return new ColumnWidth(value); }
	}

	public class ColumnBase : DependencyObject
	{
		public string FieldName { get; set; }
		public object Title { get; set; }
		public bool Visible { get; set; } = true;
		public bool ReadOnly { get; set; }
		public ColumnWidth Width { get; set; }
		public int VisiblePosition { get; set; }
		public bool AllowAutoFilter { get; set; } = true;
		public bool AllowSort { get; set; } = true;
		public DataTemplate CellContentTemplate { get; set; }
		public DataTemplate TitleTemplate { get; set; }
		public object CellEditor { get; set; }
		public bool AllowGroup { get; set; } = true;
	}

	public class Column : ColumnBase
	{
	}

	public class ColumnCollection : ObservableCollection<ColumnBase>
	{
		public ColumnBase this[string fieldName]
		{
			get
			{
				foreach (ColumnBase column in this)
					if (column.FieldName == fieldName)
						return column;
				return null;
			}
		}
	}

	public class Cell : ContentControl
	{
		public string FieldName { get; set; }

		public override string ToString()
		{
			return Content == null ? string.Empty : Content.ToString();
		}
	}

	public class CellCollection : Collection<Cell>
	{
		public Cell this[string fieldName]
		{
			get
			{
				foreach (Cell cell in this)
					if (cell.FieldName == fieldName)
						return cell;
				return null;
			}
		}
	}

	public class Row : Control
	{
		private readonly CellCollection cells = new CellCollection();

		public CellCollection Cells { get { return cells; } }
	}

	public class DataRow : Row
	{
	}

	public class HierarchicalGroupByControl : Control
	{
	}

	public class DataGridSelectionChangedEventArgs : EventArgs
	{
	}

	public delegate void DataGridSelectionChangedEventHandler(object sender, DataGridSelectionChangedEventArgs e);

	public class AutoFilterValuesChangedEventArgs : EventArgs
	{
		public ColumnBase Column { get; set; }
	}

	/// <summary>A view over a list with per-field auto-filter value lists.</summary>
	public class DataGridCollectionView : System.Windows.Data.ListCollectionView
	{
		private readonly Dictionary<string, IList> autoFilterValues = new Dictionary<string, IList>();

		public DataGridCollectionView(IEnumerable source) : base(ToList(source)) { }

		private static IList ToList(IEnumerable source)
		{
			IList list = source as IList;
			if (list != null) return list;
			ArrayList copy = new ArrayList();
			foreach (object item in source) copy.Add(item);
			return copy;
		}

		public AutoFilterMode AutoFilterMode { get; set; }
		public DistinctValuesConstraint DistinctValuesConstraint { get; set; }
		private readonly Dictionary<string, IList> distinctValues = new Dictionary<string, IList>();

		public Dictionary<string, IList> AutoFilterValues { get { return autoFilterValues; } }
		public Dictionary<string, IList> DistinctValues { get { return distinctValues; } }
		public event EventHandler<AutoFilterValuesChangedEventArgs> AutoFilterValuesChanged;

		protected void OnAutoFilterValuesChanged(AutoFilterValuesChangedEventArgs e)
		{
			if (AutoFilterValuesChanged != null) AutoFilterValuesChanged(this, e);
		}
	}

	public class DataGridControl : ItemsControl
	{
		private readonly ColumnCollection columns = new ColumnCollection();
		private readonly ArrayList selectedItems = new ArrayList();

		public ColumnCollection Columns { get { return columns; } }
		public Views.ViewBase View { get; set; }
		public object SelectedItem { get; set; }
		public int SelectedIndex { get; set; } = -1;
		public bool AutoCreateDetailConfigurations { get; set; }
		public bool AllowDrag { get; set; }
		public Views.ViewBase PrintView { get; set; }
		public IList SelectedItems { get { return selectedItems; } }
		public object CurrentItem { get; set; }
		public ColumnBase CurrentColumn { get; set; }
		public bool ReadOnly { get; set; }
		public bool AutoCreateColumns { get; set; }
		public ItemScrollingBehavior ItemScrollingBehavior { get; set; }
		public NavigationBehavior NavigationBehavior { get; set; }
		public SelectionMode SelectionMode { get; set; }
		public event DataGridSelectionChangedEventHandler SelectionChanged;

		protected void OnSelectionChanged(DataGridSelectionChangedEventArgs e)
		{
			if (SelectionChanged != null) SelectionChanged(this, e);
		}

		public void SaveUserSettings(Settings.SettingsRepository settingsRepository, Settings.UserSettings settings) { }
		public void LoadUserSettings(Settings.SettingsRepository settingsRepository, Settings.UserSettings settings) { }
		public void BringItemIntoView(object item) { }
		public void EndEdit() { }
		public void ShowPrintPreviewWindow(string windowTitle) { }

		/// <summary>Writes the visible columns of every row, comma separated, with a header line.</summary>
		public void ExportToCsv(string fileName)
		{
			Export(fileName, ",");
		}

		/// <summary>Writes the rows as tab-separated text, which spreadsheet programs open.</summary>
		public void ExportToExcel(string fileName)
		{
			Export(fileName, "\t");
		}

		private void Export(string fileName, string separator)
		{
			List<string> fields = new List<string>();
			foreach (ColumnBase column in columns)
				if (column.Visible) fields.Add(column.FieldName);
			using (System.IO.StreamWriter writer = new System.IO.StreamWriter(fileName))
			{
				writer.WriteLine(string.Join(separator, fields.ToArray()));
				if (ItemsSource == null) return;
				foreach (object item in ItemsSource)
				{
					System.Data.DataRowView row = item as System.Data.DataRowView;
					if (row == null) continue;
					List<string> values = new List<string>();
					foreach (string field in fields)
						values.Add(Quote(row.Row.Table.Columns.Contains(field) ? Convert.ToString(row[field]) : string.Empty, separator));
					writer.WriteLine(string.Join(separator, values.ToArray()));
				}
			}
		}

		private static string Quote(string value, string separator)
		{
			if (value.Contains(separator) || value.Contains("\"") || value.Contains("\n"))
				return "\"" + value.Replace("\"", "\"\"") + "\"";
			return value;
		}
	}
}

namespace Xceed.Wpf.DataGrid.Views
{
	public enum ColumnChooserSortOrder { TitleAscending, VisiblePosition }

	public class ViewBase : DependencyObject
	{
		public Theme Theme { get; set; }
	}

	public class UIViewBase : ViewBase
	{
		public bool ShowRowSelectorPane { get; set; }
		public bool UseDefaultHeadersFooters { get; set; } = true;
		public ColumnChooserSortOrder ColumnChooserSortOrder { get; set; }
		public bool AllowColumnChooser { get; set; }
	}

	public class TableView : UIViewBase
	{
		public int FixedColumnCount { get; set; }
		public bool ShowFixedColumnSplitter { get; set; }
	}

	public class TableflowView : TableView
	{
		public double RowFadeInAnimationDuration { get; set; }
		public double ContainerHeight { get; set; }
		public double ScrollingAnimationDuration { get; set; }
		public bool ShowScrollTip { get; set; }
		public bool IsDeferredLoadingEnabled { get; set; }
		public bool AllowRowResize { get; set; }
		public bool OverridesDefaultStyle { get; set; }
		public System.Windows.Media.Brush VerticalGridLineBrush { get; set; }
		public double VerticalGridLineThickness { get; set; }
	}

	public class PrintTableView : ViewBase
	{
		private readonly ObservableCollection<DataTemplate> pageHeaders = new ObservableCollection<DataTemplate>();
		private readonly ObservableCollection<DataTemplate> pageFooters = new ObservableCollection<DataTemplate>();

		public ObservableCollection<DataTemplate> PageHeaders { get { return pageHeaders; } }
		public ObservableCollection<DataTemplate> PageFooters { get { return pageFooters; } }
	}

	public class Theme : DependencyObject
	{
	}
}

namespace Xceed.Wpf.DataGrid.ThemePack
{
	public class Office2007BlackTheme : Views.Theme
	{
	}
}

namespace Xceed.Wpf.DataGrid.Settings
{
	public enum UserSettings { None = 0, All = -1 }

	/// <summary>Saved grid layout; serialised with XmlSerializer by the callers.</summary>
	public class SettingsRepository
	{
	}
}

namespace Xceed.Wpf.DataGrid.Converters
{
	public class StringFormatConverter : System.Windows.Data.IValueConverter
	{
		public virtual object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
		{
			string format = parameter as string;
			return string.IsNullOrEmpty(format) ? System.Convert.ToString(value, culture) : string.Format(culture, format, value);
		}

		public virtual object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
		{
			return value;
		}
	}
}

namespace Xceed.Utils.Collections
{
	public class ObservableHashList : ObservableCollection<object>
	{
	}
}
