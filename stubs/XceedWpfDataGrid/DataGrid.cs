// A stand-in for the Xceed WPF DataGrid (Xceed.Wpf.DataGrid): the types and members 008's baby list
// and letter grids call, written from those callers, over the WPF stand-in (stubs/Wpf). Shown in an
// ElementHost, a DataGridControl is a Windows Forms DataGridView over its ItemsSource, with the
// columns' titles, widths, order and visibility; clicks, double clicks, keys and its context menu
// reach the grid's selection and the routed events 008 handles.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

[assembly: System.Windows.Markup.XmlnsDefinition("http://schemas.xceed.com/wpf/xaml/datagrid", "Xceed.Wpf.DataGrid")]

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

	/// <summary>
	/// Only a fixed width is held; the Xceed type also has star and other unit kinds.
	/// </summary>
	public struct ColumnWidth
	{
		public double Value;
		public ColumnWidth(double value) { Value = value; }
		public static implicit operator ColumnWidth(double value) { return new ColumnWidth(value); }
		public static explicit operator ColumnWidth(int value) { return new ColumnWidth(value); }
	}

	public class ColumnBase : DependencyObject
	{
		private object title;
		private bool visible = true;
		private bool readOnly;
		private ColumnWidth width;
		private int visiblePosition;

		public string FieldName { get; set; }
		public object Title { get { return title; } set { title = value; OnChanged(); } }
		public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }
		public bool ReadOnly { get { return readOnly; } set { readOnly = value; OnChanged(); } }
		public ColumnWidth Width { get { return width; } set { width = value; OnChanged(); } }
		public int VisiblePosition { get { return visiblePosition; } set { visiblePosition = value; OnChanged(); } }
		public bool AllowAutoFilter { get; set; } = true;
		public bool AllowSort { get; set; } = true;
		public DataTemplate CellContentTemplate { get; set; }
		public DataTemplate TitleTemplate { get; set; }
		public object CellEditor { get; set; }
		public bool AllowGroup { get; set; } = true;

		internal event EventHandler Changed;

		private void OnChanged()
		{
			if (Changed != null) Changed(this, EventArgs.Empty);
		}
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
					if (string.Equals(column.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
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

		/// <summary>
		/// The filter values are stored but never applied to the items, and DistinctValues is never
		/// filled, whereas the Xceed view filters by the first and computes the second from its
		/// items.
		/// </summary>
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
		private IEnumerable itemsSource;
		private int selectedIndex = -1;
		private System.Windows.Forms.DataGridView gridView;
		private bool showingSelection;

		public DataGridControl()
		{
			AutoCreateColumns = true;
			Template = new ControlTemplate(typeof(DataGridControl));
			// Scrolling this ScrollViewer only stores the offset; the DataGridView does not move
			// with it, unlike the Xceed grid's own scroll viewer.
			Template.RegisterName("PART_ScrollViewer", new ScrollViewer());
			columns.CollectionChanged += Columns_CollectionChanged;
		}

		public ColumnCollection Columns { get { return columns; } }
		public Views.ViewBase View { get; set; }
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

		/// <summary>Setting the source makes a column for each field of a DataView's table, as AutoCreateColumns asks.</summary>
		public override IEnumerable ItemsSource
		{
			get { return itemsSource; }
			set
			{
				itemsSource = value;
				selectedIndex = -1;
				SelectedItem = null;
				selectedItems.Clear();
				System.Data.DataView dataView = SourceList as System.Data.DataView;
				// Columns are made only for a DataView source; other sources get none, whereas the
				// Xceed grid creates them from the items' properties.
				if (AutoCreateColumns && dataView != null)
					foreach (System.Data.DataColumn field in dataView.Table.Columns)
						if (columns[field.ColumnName] == null)
							columns.Add(new Column { FieldName = field.ColumnName, Title = field.ColumnName });
				if (gridView != null) Bind();
			}
		}

		private IList SourceList
		{
			get
			{
				System.Windows.Data.ListCollectionView view = itemsSource as System.Windows.Data.ListCollectionView;
				return view != null ? view.SourceCollection as IList : itemsSource as IList;
			}
		}

		public int SelectedIndex
		{
			get { return selectedIndex; }
			set
			{
				if (value == selectedIndex) return;
				selectedIndex = value;
				SelectedItem = value >= 0 && value < Items.Count ? Items[value] : null;
				CurrentItem = SelectedItem;
				selectedItems.Clear();
				if (SelectedItem != null) selectedItems.Add(SelectedItem);
				ShowSelection();
				OnSelectionChanged(new DataGridSelectionChangedEventArgs());
			}
		}

		public object SelectedItem { get; set; }

		protected void OnSelectionChanged(DataGridSelectionChangedEventArgs e)
		{
			if (SelectionChanged != null) SelectionChanged(this, e);
		}

		protected override System.Windows.Forms.Control CreateView()
		{
			gridView = new System.Windows.Forms.DataGridView();
			// ReadOnly, SelectionMode, View and AllowDrag are not read: the shown grid is always
			// read-only with one full row selected, while the Xceed grid follows these settings.
			gridView.ReadOnly = true;
			gridView.AllowUserToAddRows = false;
			gridView.AllowUserToDeleteRows = false;
			gridView.RowHeadersVisible = false;
			gridView.MultiSelect = false;
			gridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect;
			gridView.BackgroundColor = System.Drawing.Color.FromArgb(255, 241, 225);
			gridView.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(0xf2, 0xe6, 0xd3);
			gridView.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(0xd2, 0xd2, 0xff);
			gridView.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black;
			// a newly bound DataGridView makes its first row current; the grid's own selection is shown after that
			gridView.DataBindingComplete += delegate { ShowColumns(); ShowSelectionLater(); };
			gridView.HandleCreated += delegate { ShowSelectionLater(); };
			// a header's sort refills the rows, with no DataBindingComplete, and keeps the current row at the list's
			// old position, from which the grid's own arrow keys move: both go to the selected item's new row
			gridView.Sorted += delegate
			{
				ShowSelection();
				if (selectedIndex >= 0 && gridView.CurrentCellAddress.X >= 0) gridView.CurrentCell = gridView.Rows[selectedIndex].Cells[gridView.CurrentCellAddress.X];
			};
			gridView.CellMouseDown += GridView_CellMouseDown;
			gridView.CellMouseDoubleClick += GridView_CellMouseDoubleClick;
			gridView.KeyDown += GridView_KeyDown;
			gridView.MouseMove += delegate { RaiseEvent(new System.Windows.Input.MouseEventArgs { RoutedEvent = PreviewMouseMoveEvent }); };
			gridView.ContextMenuStrip = new System.Windows.Forms.ContextMenuStrip();
			gridView.ContextMenuStrip.Opening += ContextMenuStrip_Opening;
			Bind();
			return gridView;
		}

		private void Bind()
		{
			showingSelection = true;
			gridView.DataSource = SourceList;
			showingSelection = false;
			ShowColumns();
			ShowSelection();
		}

		private void Columns_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
		{
			if (e.NewItems != null)
				foreach (ColumnBase column in e.NewItems)
				{
					column.Changed -= Column_Changed;
					column.Changed += Column_Changed;
				}
			ShowColumns();
		}

		private void Column_Changed(object sender, EventArgs e)
		{
			ShowColumns();
		}

		/// <summary>Gives the DataGridView's columns the titles, widths, visibility and order of the grid's columns.</summary>
		private void ShowColumns()
		{
			if (gridView == null) return;
			List<ColumnBase> ordered = new List<ColumnBase>(columns);
			ordered.Sort(delegate (ColumnBase a, ColumnBase b) { return a.VisiblePosition.CompareTo(b.VisiblePosition); });
			List<System.Windows.Forms.DataGridViewColumn> shownOrder = new List<System.Windows.Forms.DataGridViewColumn>();
			foreach (ColumnBase column in ordered)
			{
				System.Windows.Forms.DataGridViewColumn shown = null;
				foreach (System.Windows.Forms.DataGridViewColumn candidate in gridView.Columns)
					if (string.Equals(candidate.DataPropertyName, column.FieldName, StringComparison.OrdinalIgnoreCase))
						shown = candidate;
				if (shown == null) continue;
				shown.HeaderText = Convert.ToString(column.Title);
				shown.Visible = column.Visible;
				if (column.Width.Value > 0) shown.Width = (int)column.Width.Value;
				shownOrder.Add(shown);
			}
			// each column moved to the end in turn leaves them in the grid's order
			foreach (System.Windows.Forms.DataGridViewColumn shown in shownOrder)
				shown.DisplayIndex = gridView.Columns.Count - 1;
		}

		private void ShowSelection()
		{
			if (gridView == null || showingSelection) return;
			showingSelection = true;
			try
			{
				// the selected item's row, which a sort moves
				if (SelectedItem != null) selectedIndex = Items.IndexOf(SelectedItem);
				gridView.ClearSelection();
				if (selectedIndex >= 0 && selectedIndex < gridView.Rows.Count)
				{
					System.Windows.Forms.DataGridViewColumn first = gridView.Columns.GetFirstColumn(System.Windows.Forms.DataGridViewElementStates.Visible);
					if (first != null) gridView.CurrentCell = gridView.Rows[selectedIndex].Cells[first.Index];
					gridView.Rows[selectedIndex].Selected = true;
				}
			}
			finally { showingSelection = false; }
		}

		private void ShowSelectionLater()
		{
			if (gridView.IsHandleCreated) gridView.BeginInvoke((Action)ShowSelection);
		}

		private void GridView_CellMouseDown(object sender, System.Windows.Forms.DataGridViewCellMouseEventArgs e)
		{
			if (e.Button != System.Windows.Forms.MouseButtons.Left) return;
			RaiseEvent(new System.Windows.Input.MouseButtonEventArgs(System.Windows.Input.MouseButton.Left, PreviewMouseLeftButtonDownEvent));
			if (e.RowIndex >= 0) SelectedIndex = e.RowIndex;
		}

		private void GridView_CellMouseDoubleClick(object sender, System.Windows.Forms.DataGridViewCellMouseEventArgs e)
		{
			if (e.RowIndex < 0) return;
			SelectedIndex = e.RowIndex;
			// The row raised here carries only its DataContext; its Cells stay empty, unlike an
			// Xceed DataRow, which holds a cell per column.
			DataRow row = new DataRow();
			row.DataContext = SelectedItem;
			row.RaiseEvent(new System.Windows.Input.MouseButtonEventArgs(
				e.Button == System.Windows.Forms.MouseButtons.Left ? System.Windows.Input.MouseButton.Left : System.Windows.Input.MouseButton.Right,
				Control.MouseDoubleClickEvent));
		}

		/// <summary>Keys go to the grid's PreviewKeyDown handlers, which move the selection themselves.</summary>
		private void GridView_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.Tab) return;
			e.Handled = true;
			RaiseEvent(new System.Windows.Input.KeyEventArgs(e.KeyData));
		}

		/// <summary>Shows the labels of the grid's ContextMenu; a click is their PreviewMouseDown.</summary>
		private void ContextMenuStrip_Opening(object sender, CancelEventArgs e)
		{
			System.Windows.Forms.ContextMenuStrip strip = gridView.ContextMenuStrip;
			strip.Items.Clear();
			if (ContextMenu == null || ContextMenu.Items.Count == 0) { e.Cancel = true; return; }
			ContextMenu.PlacementTarget = this;
			foreach (object item in ContextMenu.Items)
			{
				UIElement element = item as UIElement;
				ContentControl content = item as ContentControl;
				// Each item shows as text only, and a click raises PreviewMouseDown on it; a WPF
				// MenuItem would raise Click, which the handlers never receive here.
				strip.Items.Add(Convert.ToString(content != null ? content.Content : item), null, delegate
				{
					if (element != null)
						element.RaiseEvent(new System.Windows.Input.MouseButtonEventArgs(System.Windows.Input.MouseButton.Left, PreviewMouseDownEvent));
				});
			}
		}

		/// <summary>
		/// These five members do nothing, where the Xceed grid saves and restores the column
		/// layout, scrolls an item into view, ends the current edit and opens a print preview.
		/// </summary>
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
			// The Xceed grid writes an Excel workbook here rather than plain text.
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
					// Items that are not DataRowView rows are skipped, so a list of other objects
					// exports only the header line.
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
