// A stand-in for WPF (WindowsBase, PresentationCore, PresentationFramework and WindowsFormsIntegration),
// which Mono does not have: the types and members 008 and stubs/XceedWpfDataGrid use, as plain classes
// with no rendering. An ElementHost is a plain Windows Forms control that shows the WinForms view its
// child element offers (the Xceed grid stand-in offers a DataGridView); routed events are raised
// to the handlers registered on the element and on its class.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;

[assembly: XmlnsDefinition("http://schemas.microsoft.com/winfx/2006/xaml/presentation", "System.Windows")]
[assembly: XmlnsDefinition("http://schemas.microsoft.com/winfx/2006/xaml/presentation", "System.Windows.Controls")]

namespace System.Windows
{
	public enum Visibility { Visible, Hidden, Collapsed }

	public enum RoutingStrategy { Tunnel, Bubble, Direct }

	public class DependencyObject
	{
	}

	public sealed class DependencyProperty
	{
		private DependencyProperty(string name, Type propertyType, Type ownerType)
		{
			Name = name;
			PropertyType = propertyType;
			OwnerType = ownerType;
		}

		public string Name { get; private set; }
		public Type PropertyType { get; private set; }
		public Type OwnerType { get; private set; }

		/// <summary>
		/// Every call makes a new property, even for a name and owner already registered, where WPF
		/// throws; properties such as Visibility are plain auto-properties here and do not go
		/// through it.
		/// </summary>
		public static DependencyProperty Register(string name, Type propertyType, Type ownerType)
		{
			return new DependencyProperty(name, propertyType, ownerType);
		}
	}

	public sealed class RoutedEvent
	{
		internal RoutedEvent(string name, Type handlerType, Type ownerType)
		{
			Name = name;
			HandlerType = handlerType;
			OwnerType = ownerType;
		}

		public string Name { get; private set; }
		public Type HandlerType { get; private set; }
		public Type OwnerType { get; private set; }
	}

	public class RoutedEventArgs : EventArgs
	{
		public RoutedEventArgs() { }
		public RoutedEventArgs(RoutedEvent routedEvent) { RoutedEvent = routedEvent; }

		public RoutedEvent RoutedEvent { get; set; }
		public bool Handled { get; set; }
		public object Source { get; set; }
	}

	public delegate void RoutedEventHandler(object sender, RoutedEventArgs e);

	/// <summary>Routed events and the class handlers registered for them.</summary>
	public static class EventManager
	{
		private static readonly List<KeyValuePair<Type, KeyValuePair<RoutedEvent, Delegate>>> classHandlers =
			new List<KeyValuePair<Type, KeyValuePair<RoutedEvent, Delegate>>>();

		/// <summary>
		/// The routing strategy is dropped: RaiseEvent reaches only the raising element and never
		/// its ancestors, while WPF tunnels or bubbles the event through the element tree.
		/// </summary>
		public static RoutedEvent RegisterRoutedEvent(string name, RoutingStrategy routingStrategy, Type handlerType, Type ownerType)
		{
			return new RoutedEvent(name, handlerType, ownerType);
		}

		public static void RegisterClassHandler(Type classType, RoutedEvent routedEvent, Delegate handler)
		{
			classHandlers.Add(new KeyValuePair<Type, KeyValuePair<RoutedEvent, Delegate>>(classType,
				new KeyValuePair<RoutedEvent, Delegate>(routedEvent, handler)));
		}

		internal static IEnumerable<Delegate> ClassHandlers(Type type, RoutedEvent routedEvent)
		{
			List<Delegate> found = new List<Delegate>();
			foreach (KeyValuePair<Type, KeyValuePair<RoutedEvent, Delegate>> entry in classHandlers)
				if (entry.Value.Key == routedEvent && entry.Key.IsAssignableFrom(type))
					found.Add(entry.Value.Value);
			return found;
		}
	}

	public class UIElement : DependencyObject
	{
		public static readonly DependencyProperty VisibilityProperty = DependencyProperty.Register("Visibility", typeof(Visibility), typeof(UIElement));
		public static readonly RoutedEvent PreviewKeyDownEvent = EventManager.RegisterRoutedEvent("PreviewKeyDown", RoutingStrategy.Tunnel, typeof(KeyEventHandler), typeof(UIElement));
		public static readonly RoutedEvent PreviewMouseDownEvent = EventManager.RegisterRoutedEvent("PreviewMouseDown", RoutingStrategy.Tunnel, typeof(MouseButtonEventHandler), typeof(UIElement));
		public static readonly RoutedEvent PreviewMouseLeftButtonDownEvent = EventManager.RegisterRoutedEvent("PreviewMouseLeftButtonDown", RoutingStrategy.Direct, typeof(MouseButtonEventHandler), typeof(UIElement));
		public static readonly RoutedEvent PreviewMouseMoveEvent = EventManager.RegisterRoutedEvent("PreviewMouseMove", RoutingStrategy.Tunnel, typeof(MouseEventHandler), typeof(UIElement));

		private readonly Dictionary<RoutedEvent, Delegate> handlers = new Dictionary<RoutedEvent, Delegate>();
		private System.Windows.Forms.Control view;

		public Visibility Visibility { get; set; }
		public bool IsEnabled { get; set; } = true;

		public event KeyEventHandler PreviewKeyDown { add { AddHandler(PreviewKeyDownEvent, value); } remove { RemoveHandler(PreviewKeyDownEvent, value); } }
		public event MouseButtonEventHandler PreviewMouseDown { add { AddHandler(PreviewMouseDownEvent, value); } remove { RemoveHandler(PreviewMouseDownEvent, value); } }
		public event MouseButtonEventHandler PreviewMouseLeftButtonDown { add { AddHandler(PreviewMouseLeftButtonDownEvent, value); } remove { RemoveHandler(PreviewMouseLeftButtonDownEvent, value); } }
		public event MouseEventHandler PreviewMouseMove { add { AddHandler(PreviewMouseMoveEvent, value); } remove { RemoveHandler(PreviewMouseMoveEvent, value); } }

		/// <summary>
		/// Handlers of any delegate type are combined as given, where WPF throws if the type does
		/// not match the event's handler type; here a mismatch shows only when DynamicInvoke runs.
		/// </summary>
		public void AddHandler(RoutedEvent routedEvent, Delegate handler)
		{
			Delegate existing;
			handlers.TryGetValue(routedEvent, out existing);
			handlers[routedEvent] = Delegate.Combine(existing, handler);
		}

		public void RemoveHandler(RoutedEvent routedEvent, Delegate handler)
		{
			Delegate existing;
			if (handlers.TryGetValue(routedEvent, out existing))
				handlers[routedEvent] = Delegate.Remove(existing, handler);
		}

		/// <summary>Calls the class handlers, then this element's handlers, with this element as sender.</summary>
		public void RaiseEvent(RoutedEventArgs e)
		{
			if (e.Source == null) e.Source = this;
			List<Delegate> calls = new List<Delegate>(EventManager.ClassHandlers(GetType(), e.RoutedEvent));
			Delegate own;
			if (handlers.TryGetValue(e.RoutedEvent, out own) && own != null) calls.Add(own);
			// Every handler runs even after one sets Handled, unlike WPF, which skips handlers not
			// registered for handled events once Handled is true.
			foreach (Delegate call in calls)
				call.DynamicInvoke(this, e);
		}

		/// <summary>
		/// Only the Windows Forms view can take focus; before an ElementHost has built it, this
		/// returns false and focuses nothing, where WPF focuses the element itself.
		/// </summary>
		public bool Focus()
		{
			if (view == null) return false;
			return view.Focus();
		}

		/// <summary>The Windows Forms control an ElementHost shows for this element (none by default).</summary>
		protected virtual System.Windows.Forms.Control CreateView()
		{
			return null;
		}

		internal System.Windows.Forms.Control View
		{
			get
			{
				if (view == null) view = CreateView();
				return view;
			}
		}
	}

	public class ResourceDictionary : Dictionary<object, object>
	{
		public new object this[object key]
		{
			get { object value; return TryGetValue(key, out value) ? value : null; }
			set { base[key] = value; }
		}
	}

	public class FrameworkElement : UIElement
	{
		private readonly ResourceDictionary resources = new ResourceDictionary();

		public ResourceDictionary Resources { get { return resources; } }
		public string Name { get; set; }
		public double Width { get; set; }
		public double Height { get; set; }
		public object DataContext { get; set; }
		public object ToolTip { get; set; }
		public ContextMenu ContextMenu { get; set; }
		public DependencyObject Parent { get; internal set; }
	}

	public class FrameworkTemplate
	{
		private readonly Dictionary<string, object> names = new Dictionary<string, object>();

		public void RegisterName(string name, object scopedElement)
		{
			names[name] = scopedElement;
		}

		/// <summary>
		/// templatedParent is ignored: one object per name is shared by every element using the
		/// template, whereas WPF finds the copy made for that parent.
		/// </summary>
		public object FindName(string name, FrameworkElement templatedParent)
		{
			object found;
			return names.TryGetValue(name, out found) ? found : null;
		}
	}

	public class DataTemplate : FrameworkTemplate
	{
	}

	public class SetterBase
	{
	}

	public class Setter : SetterBase
	{
		public Setter() { }
		public Setter(DependencyProperty property, object value)
		{
			Property = property;
			Value = value;
		}

		public DependencyProperty Property { get; set; }
		public object Value { get; set; }
	}

	public class Style
	{
		private readonly Collection<SetterBase> setters = new Collection<SetterBase>();

		public Style() { }
		public Style(Type targetType) { TargetType = targetType; }

		public Type TargetType { get; set; }
		public Collection<SetterBase> Setters { get { return setters; } }
	}
}

namespace System.Windows.Controls
{
	public enum SelectionMode { Single, Multiple, Extended }

	public class ControlTemplate : FrameworkTemplate
	{
		public ControlTemplate() { }
		public ControlTemplate(Type targetType) { TargetType = targetType; }

		public Type TargetType { get; set; }
	}

	public class Control : FrameworkElement
	{
		public static readonly RoutedEvent MouseDoubleClickEvent = EventManager.RegisterRoutedEvent("MouseDoubleClick", RoutingStrategy.Direct, typeof(MouseButtonEventHandler), typeof(Control));

		public System.Windows.Media.Brush Background { get; set; }
		public System.Windows.Media.Brush Foreground { get; set; }
		public ControlTemplate Template { get; set; }
	}

	public class ContentControl : Control
	{
		public object Content { get; set; }
	}

	public class Label : ContentControl
	{
	}

	/// <summary>The items of an ItemsControl: its own list, or the items of its ItemsSource.</summary>
	public class ItemCollection : IList
	{
		private readonly ItemsControl owner;
		private readonly ArrayList ownItems = new ArrayList();
		private readonly ObservableCollection<GroupDescription> groupDescriptions = new ObservableCollection<GroupDescription>();

		internal ItemCollection(ItemsControl owner) { this.owner = owner; }

		private IList Source
		{
			get
			{
				if (owner.ItemsSource == null) return ownItems;
				System.Windows.Data.ListCollectionView view = owner.ItemsSource as System.Windows.Data.ListCollectionView;
				IList list = view != null ? (IList)view.SourceCollection : owner.ItemsSource as IList;
				if (list != null) return list;
				ArrayList copy = new ArrayList();
				foreach (object item in owner.ItemsSource) copy.Add(item);
				return copy;
			}
		}

		public ObservableCollection<GroupDescription> GroupDescriptions { get { return groupDescriptions; } }
		public int Count { get { return Source.Count; } }
		/// <summary>
		/// While ItemsSource is set, this setter and Add, Insert, Remove, RemoveAt and Clear still
		/// change the element's own list, which Count and the enumerator then do not read; WPF
		/// throws InvalidOperationException instead.
		/// </summary>
		public object this[int index] { get { return Source[index]; } set { ownItems[index] = value; } }
		public bool IsReadOnly { get { return owner.ItemsSource != null; } }
		public bool IsFixedSize { get { return false; } }
		public object SyncRoot { get { return this; } }
		public bool IsSynchronized { get { return false; } }

		public int Add(object value)
		{
			FrameworkElement element = value as FrameworkElement;
			if (element != null) element.Parent = owner;
			return ownItems.Add(value);
		}

		public void Clear() { ownItems.Clear(); }
		public bool Contains(object value) { return Source.Contains(value); }
		public int IndexOf(object value) { return Source.IndexOf(value); }
		public void Insert(int index, object value)
		{
			FrameworkElement element = value as FrameworkElement;
			if (element != null) element.Parent = owner;
			ownItems.Insert(index, value);
		}
		public void Remove(object value) { ownItems.Remove(value); }
		public void RemoveAt(int index) { ownItems.RemoveAt(index); }
		public void CopyTo(Array array, int index) { Source.CopyTo(array, index); }
		public IEnumerator GetEnumerator() { return Source.GetEnumerator(); }
	}

	public class ItemsControl : Control
	{
		private readonly ItemCollection items;

		public ItemsControl() { items = new ItemCollection(this); }

		public ItemCollection Items { get { return items; } }
		public virtual IEnumerable ItemsSource { get; set; }
	}

	public class ContextMenu : ItemsControl
	{
		public UIElement PlacementTarget { get; set; }
	}

	public class ScrollViewer : ContentControl
	{
		public double VerticalOffset { get; private set; }

		/// <summary>
		/// The offset is stored at once and not clamped to the content, unlike WPF, which applies
		/// it at the next layout and keeps it within the scrollable extent.
		/// </summary>
		public void ScrollToVerticalOffset(double offset)
		{
			VerticalOffset = offset;
		}
	}
}

namespace System.ComponentModel
{
	public abstract class GroupDescription
	{
	}
}

namespace System.Windows.Data
{
	public interface IValueConverter
	{
		object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture);
		object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture);
	}

	/// <summary>A view over a list, in the list's own order, with a current position.</summary>
	public class ListCollectionView : IEnumerable
	{
		private readonly IList source;

		public ListCollectionView(IList list)
		{
			source = list;
			CurrentPosition = list.Count > 0 ? 0 : -1;
		}

		public IEnumerable SourceCollection { get { return source; } }
		public int Count { get { return source.Count; } }
		public int CurrentPosition { get; private set; }
		public object CurrentItem { get { return CurrentPosition >= 0 && CurrentPosition < source.Count ? source[CurrentPosition] : null; } }
		public event EventHandler CurrentChanged;

		public object GetItemAt(int index)
		{
			return source[index];
		}

		public int IndexOf(object item)
		{
			return source.IndexOf(item);
		}

		public bool MoveCurrentToPosition(int position)
		{
			if (position < -1 || position > source.Count) throw new ArgumentOutOfRangeException("position");
			CurrentPosition = position;
			if (CurrentChanged != null) CurrentChanged(this, EventArgs.Empty);
			return CurrentItem != null;
		}

		public IEnumerator GetEnumerator()
		{
			return source.GetEnumerator();
		}
	}
}

namespace System.Windows.Input
{
	public enum MouseButton { Left, Middle, Right, XButton1, XButton2 }
	public enum MouseButtonState { Released, Pressed }

	[Flags]
	public enum ModifierKeys { None = 0, Alt = 1, Control = 2, Shift = 4, Windows = 8 }

	/// <summary>The keys the grids pass on; KeyInterop maps them to and from Windows virtual-key codes.</summary>
	public enum Key
	{
		None = 0, Back = 2, Tab = 3, Return = 6, Enter = 6, Escape = 13, Space = 18, PageUp = 19, PageDown = 20,
		End = 21, Home = 22, Left = 23, Up = 24, Right = 25, Down = 26, Insert = 31, Delete = 32,
		D0 = 34, D1, D2, D3, D4, D5, D6, D7, D8, D9,
		A = 44, B, C, D, E, F, G, H, I, J, K, L, M, N, O, P, Q, R, S, T, U, V, W, X, Y, Z,
		NumPad0 = 74, NumPad1, NumPad2, NumPad3, NumPad4, NumPad5, NumPad6, NumPad7, NumPad8, NumPad9,
		F1 = 90, F2, F3, F4, F5, F6, F7, F8, F9, F10, F11, F12,
		System = 156
	}

	public static class KeyInterop
	{
		private static readonly int[,] singles = {
			{ (int)Key.Back, 0x08 }, { (int)Key.Tab, 0x09 }, { (int)Key.Return, 0x0D }, { (int)Key.Escape, 0x1B },
			{ (int)Key.Space, 0x20 }, { (int)Key.PageUp, 0x21 }, { (int)Key.PageDown, 0x22 }, { (int)Key.End, 0x23 },
			{ (int)Key.Home, 0x24 }, { (int)Key.Left, 0x25 }, { (int)Key.Up, 0x26 }, { (int)Key.Right, 0x27 },
			{ (int)Key.Down, 0x28 }, { (int)Key.Insert, 0x2D }, { (int)Key.Delete, 0x2E } };
		// first key, first virtual-key code, count
		private static readonly int[,] ranges = {
			{ (int)Key.D0, 0x30, 10 }, { (int)Key.A, 0x41, 26 }, { (int)Key.NumPad0, 0x60, 10 }, { (int)Key.F1, 0x70, 12 } };

		/// <summary>
		/// Keys outside the two tables give 0, and codes outside them give Key.None, where WPF's
		/// KeyInterop covers the whole Key enumeration.
		/// </summary>
		public static int VirtualKeyFromKey(Key key)
		{
			for (int i = 0; i < singles.GetLength(0); i++)
				if (singles[i, 0] == (int)key) return singles[i, 1];
			for (int i = 0; i < ranges.GetLength(0); i++)
				if ((int)key >= ranges[i, 0] && (int)key < ranges[i, 0] + ranges[i, 2]) return ranges[i, 1] + (int)key - ranges[i, 0];
			return 0;
		}

		public static Key KeyFromVirtualKey(int virtualKey)
		{
			for (int i = 0; i < singles.GetLength(0); i++)
				if (singles[i, 1] == virtualKey) return (Key)singles[i, 0];
			for (int i = 0; i < ranges.GetLength(0); i++)
				if (virtualKey >= ranges[i, 1] && virtualKey < ranges[i, 1] + ranges[i, 2]) return (Key)(ranges[i, 0] + virtualKey - ranges[i, 1]);
			return Key.None;
		}
	}

	public static class Keyboard
	{
		/// <summary>
		/// Only Alt, Control and Shift are read; the Windows key never appears, although WPF
		/// reports it.
		/// </summary>
		public static ModifierKeys Modifiers
		{
			get
			{
				System.Windows.Forms.Keys keys = System.Windows.Forms.Control.ModifierKeys;
				ModifierKeys result = ModifierKeys.None;
				if ((keys & System.Windows.Forms.Keys.Alt) != 0) result |= ModifierKeys.Alt;
				if ((keys & System.Windows.Forms.Keys.Control) != 0) result |= ModifierKeys.Control;
				if ((keys & System.Windows.Forms.Keys.Shift) != 0) result |= ModifierKeys.Shift;
				return result;
			}
		}
	}

	public class InputEventArgs : RoutedEventArgs
	{
	}

	public class KeyEventArgs : InputEventArgs
	{
		/// <summary>As in WPF, a key pressed with Alt, and F10, arrive as Key.System with the key in SystemKey.</summary>
		public KeyEventArgs(System.Windows.Forms.Keys keyData)
		{
			Key key = KeyInterop.KeyFromVirtualKey((int)(keyData & System.Windows.Forms.Keys.KeyCode));
			if ((keyData & System.Windows.Forms.Keys.Alt) != 0 || key == Key.F10)
			{
				Key = Key.System;
				SystemKey = key;
			}
			else
				Key = key;
			RoutedEvent = UIElement.PreviewKeyDownEvent;
		}

		public Key Key { get; private set; }
		public Key SystemKey { get; private set; }
	}

	public delegate void KeyEventHandler(object sender, KeyEventArgs e);

	public class MouseEventArgs : InputEventArgs
	{
	}

	public delegate void MouseEventHandler(object sender, MouseEventArgs e);

	public class MouseButtonEventArgs : MouseEventArgs
	{
		public MouseButtonEventArgs(MouseButton changedButton, RoutedEvent routedEvent)
		{
			ChangedButton = changedButton;
			// ButtonState is always Pressed, whatever the button is doing; WPF reads the device's
			// state.
			ButtonState = MouseButtonState.Pressed;
			RoutedEvent = routedEvent;
		}

		public MouseButton ChangedButton { get; private set; }
		public MouseButtonState ButtonState { get; private set; }
	}

	public delegate void MouseButtonEventHandler(object sender, MouseButtonEventArgs e);
}

namespace System.Windows.Media
{
	public struct Color
	{
		public byte A, R, G, B;

		public static Color FromRgb(byte r, byte g, byte b)
		{
			Color color = new Color();
			color.A = 255; color.R = r; color.G = g; color.B = b;
			return color;
		}
	}

	public abstract class Brush
	{
	}

	public sealed class SolidColorBrush : Brush
	{
		public SolidColorBrush(Color color) { Color = color; }

		public Color Color { get; set; }
	}
}

namespace System.Windows.Markup
{
	/// <summary>
	/// Makes the object a XAML text's root element names: the type is found through the
	/// XmlnsDefinition attributes of the loaded assemblies. Attributes and children are not read.
	/// </summary>
	public static class XamlReader
	{
		public static object Parse(string xamlText)
		{
			return Load(System.Xml.XmlReader.Create(new System.IO.StringReader(xamlText)));
		}

		public static object Load(System.Xml.XmlReader reader)
		{
			reader.MoveToContent();
			string name = reader.LocalName;
			foreach (System.Reflection.Assembly assembly in AppDomain.CurrentDomain.GetAssemblies())
				foreach (XmlnsDefinitionAttribute definition in assembly.GetCustomAttributes(typeof(XmlnsDefinitionAttribute), false))
				{
					if (definition.XmlNamespace != reader.NamespaceURI) continue;
					Type type = assembly.GetType(definition.ClrNamespace + "." + name);
					if (type != null) return Activator.CreateInstance(type);
				}
			// WPF's parser reports an unknown element with XamlParseException rather than
			// XmlException.
			throw new System.Xml.XmlException("No type for " + reader.NamespaceURI + ":" + name);
		}
	}
}

namespace System.Windows.Forms.Integration
{
	/// <summary>A Windows Forms control that shows its child element's view, filling it.</summary>
	public class ElementHost : System.Windows.Forms.Control
	{
		private UIElement child;

		public UIElement Child
		{
			get { return child; }
			set
			{
				// An element whose CreateView gives null leaves the host empty, whereas
				// WindowsFormsIntegration renders any WPF element.
				if (child != null && child.View != null) Controls.Remove(child.View);
				child = value;
				if (child == null || child.View == null) return;
				child.View.Dock = DockStyle.Fill;
				Controls.Add(child.View);
			}
		}
	}
}
