/*
 * Keeps three sliders (hue 0-359, saturation and brightness 0-255) and a preview panel in step.
 * Moving a slider converts HSV to RGB through ColorHandler, paints the preview and raises
 * ColorChanged, while setting Color converts the other way and moves the sliders without raising
 * the event. The updating flag is what keeps the two directions apart.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

/// <summary>
/// Picks a colour with hue, saturation and brightness sliders over a preview swatch. Color gets
/// or sets the choice; ColorChanged reports each change in RGB and HSV form.
/// </summary>
public class ColorChooser : UserControl
{
	public delegate void ColorChangedEventHandler(object sender, ColorChangedEventArgs e);
	public event ColorChangedEventHandler ColorChanged;

	private Panel pnlPreview;
	private TrackBar tbHue;
	private TrackBar tbSaturation;
	private TrackBar tbValue;
	/// <summary>
	/// True while the Color setter moves the sliders, so their ValueChanged events neither
	/// recompute the colour nor raise ColorChanged.
	/// </summary>
	private bool updating;

	public ColorChooser()
	{
		InitializeComponent();
	}

	private TrackBar NewSlider(string caption, int max, int y)
	{
		Label label = new Label();
		label.Text = caption;
		label.Location = new Point(10, y);
		label.Size = new Size(260, 16);
		this.Controls.Add(label);

		TrackBar slider = new TrackBar();
		slider.Minimum = 0;
		slider.Maximum = max;
		slider.TickStyle = TickStyle.None;
		slider.Location = new Point(10, y + 16);
		slider.Size = new Size(260, 30);
		slider.ValueChanged += new EventHandler(Slider_ValueChanged);
		this.Controls.Add(slider);
		return slider;
	}

	private void InitializeComponent()
	{
		this.SuspendLayout();
		this.pnlPreview = new Panel();
		this.pnlPreview.BorderStyle = BorderStyle.FixedSingle;
		this.pnlPreview.Location = new Point(10, 10);
		this.pnlPreview.Size = new Size(260, 100);
		this.Controls.Add(this.pnlPreview);
		this.tbHue = NewSlider("Hue", 359, 120);
		this.tbSaturation = NewSlider("Saturation", 255, 170);
		this.tbValue = NewSlider("Brightness", 255, 220);
		this.Name = "ColorChooser";
		this.Size = new Size(280, 280);
		this.ResumeLayout(false);
	}

	public Color Color
	{
		get { return pnlPreview.BackColor; }
		set
		{
			ColorHandler.HSV hsv = ColorHandler.RGBToHSV(ColorHandler.ColorToRGB(value));
			updating = true;
			// TrackBar.Value throws outside Minimum and Maximum, so the conversion must give hue
			// 0-359 and saturation and value 0-255.
			tbHue.Value = hsv.Hue;
			tbSaturation.Value = hsv.Saturation;
			tbValue.Value = hsv.value;
			updating = false;
			// Painted from R, G and B only, so reading Color right after setting it gives the
			// opaque colour.
			pnlPreview.BackColor = Color.FromArgb(value.R, value.G, value.B);
		}
	}

	private void Slider_ValueChanged(object sender, EventArgs e)
	{
		if (updating)
			return;
		ColorHandler.HSV hsv = new ColorHandler.HSV(tbHue.Value, tbSaturation.Value, tbValue.Value);
		ColorHandler.RGB rgb = ColorHandler.HSVToRGB(hsv);
		pnlPreview.BackColor = ColorHandler.RGBToColor(rgb);
		if (ColorChanged != null)
			ColorChanged(this, new ColorChangedEventArgs(rgb, hsv));
	}
}
