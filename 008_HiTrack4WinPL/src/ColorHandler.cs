/*
 * Converts colours between System.Drawing.Color, an RGB triple and an HSV triple whose hue is in
 * degrees and whose saturation and value are scaled to 0-255, rounding to integers at each step.
 */
using System;
using System.Drawing;

/// <summary>
/// Colour conversions between RGB and HSV (hue 0-360, saturation and value 0-255).
/// </summary>
public class ColorHandler
{
	public struct RGB
	{
		public int Red;
		public int Green;
		public int Blue;

		public RGB(int R, int G, int B)
		{
			Red = R;
			Green = G;
			Blue = B;
		}
	}

	public struct HSV
	{
		public int Hue;
		public int Saturation;
		public int value;

		public HSV(int H, int S, int V)
		{
			Hue = H;
			Saturation = S;
			value = V;
		}
	}

	public static RGB ColorToRGB(Color c)
	{
		return new RGB(c.R, c.G, c.B);
	}

	public static Color RGBToColor(RGB rgb)
	{
		return Color.FromArgb(rgb.Red, rgb.Green, rgb.Blue);
	}

	public static HSV RGBToHSV(RGB rgb)
	{
		int max = Math.Max(rgb.Red, Math.Max(rgb.Green, rgb.Blue));
		int min = Math.Min(rgb.Red, Math.Min(rgb.Green, rgb.Blue));
		int delta = max - min;
		double hue = 0;
		if (delta > 0)
		{
			// The hue's base angle depends on which channel is largest; e.g. (255,128,0) gives
			// 60*128/255 ≈ 30.1, so the hue is 30.
			if (max == rgb.Red) hue = 60.0 * (rgb.Green - rgb.Blue) / delta;
			else if (max == rgb.Green) hue = 60.0 * (rgb.Blue - rgb.Red) / delta + 120;
			else hue = 60.0 * (rgb.Red - rgb.Green) / delta + 240;
			// With red largest and blue above green the angle is negative; e.g. (255,0,128) gives
			// -30.1, which becomes 329.9.
			if (hue < 0) hue += 360;
		}
		// A zero max means black, so this check avoids dividing by zero.
		int saturation = max == 0 ? 0 : delta * 255 / max;
		// Rounding can give 360 (e.g. 359.6), which the modulo folds back to 0.
		return new HSV((int)Math.Round(hue) % 360, saturation, max);
	}

	public static RGB HSVToRGB(HSV hsv)
	{
		double s = hsv.Saturation / 255.0;
		double v = hsv.value / 255.0;
		double h = (hsv.Hue % 360) / 60.0;
		// The sector picks how v, p, q and t map to the channels; the default case covers sector 5
		// and any value outside 0-4.
		int sector = (int)Math.Floor(h);
		double f = h - sector;
		double p = v * (1 - s), q = v * (1 - s * f), t = v * (1 - s * (1 - f));
		double r, g, b;
		switch (sector)
		{
			case 0: r = v; g = t; b = p; break;
			case 1: r = q; g = v; b = p; break;
			case 2: r = p; g = v; b = t; break;
			case 3: r = p; g = q; b = v; break;
			case 4: r = t; g = p; b = v; break;
			default: r = v; g = p; b = q; break;
		}
		return new RGB((int)Math.Round(r * 255), (int)Math.Round(g * 255), (int)Math.Round(b * 255));
	}
}
