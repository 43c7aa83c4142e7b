// Stand-in for the chart control that can't be had: the objects its callers reach through the chart (axes, series, points, lines, stripes, titles, tool boxes, printer, borders).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace SysaVo.ChartFX
{
	/// <summary>Raised after the user has dragged a point to a new value.</summary>
	public class PointLabelEventArgs : EventArgs
	{
	}

	public class AxisLine
	{
		public Color Color { get; set; }
		public DashStyle Style { get; set; }
		public LineCap StartCap { get; set; }
	}

	public class ValueFormat
	{
		public int Decimals { get; set; }
		public AxisFormat Format { get; set; }
	}

	public class Title
	{
		public string Text { get; set; }
		public Font Font { get; set; }
		public Color TextColor { get; set; }
	}

	/// <summary>
	/// A chart axis. The value axis (AxisY) is scaled by Min and Max in data units. The X axis counts
	/// points: a label shows position * LabelValue / ScaleUnit, Min and Max are given in label units,
	/// Step and MinorStep in points. Unset (Max not above Min) means the range of the data.
	/// </summary>
	public class Axis
	{
		public Axis()
		{
			Visible = true;
			LabelValue = 1;
			ScaleUnit = 1;
			Grid = new AxisLine { Color = Color.Silver };
			MinorGrid = new AxisLine { Color = Color.Gainsboro, Style = DashStyle.Dot };
			Line = new AxisLine { Color = Color.Gray };
			LabelsFormat = new ValueFormat();
			Title = new Title();
		}

		public Color AlternateColor { get; set; }
		public int FirstLabel { get; set; }
		public Font Font { get; set; }
		public bool ForceZero { get; set; }
		public AxisLine Grid { get; private set; }
		public bool Gridlines { get; set; }
		public bool Inverted { get; set; }
		public short LabelAngle { get; set; }
		public ValueFormat LabelsFormat { get; private set; }
		public double LabelValue { get; set; }
		public AxisLine Line { get; private set; }
		public double Max { get; set; }
		public double Min { get; set; }
		public AxisLine MinorGrid { get; private set; }
		public bool MinorGridlines { get; set; }
		public double MinorStep { get; set; }
		public TickMark MinorTickMark { get; set; }
		public AxisPosition Position { get; set; }
		public double ScaleUnit { get; set; }
		public bool Staggered { get; set; }
		public double Step { get; set; }
		public Color TextColor { get; set; }
		public TickMark TickMark { get; set; }
		public Title Title { get; private set; }
		public bool Visible { get; set; }

		internal string Label(double position)
		{
			double unit = ScaleUnit == 0 ? 1 : ScaleUnit;
			return (position * LabelValue / unit).ToString("F" + Math.Max(0, LabelsFormat.Decimals));
		}

		/// <summary>Points per label unit (X axis).</summary>
		internal double PointsPerUnit
		{
			get { return LabelValue == 0 || ScaleUnit == 0 ? 1 : ScaleUnit / LabelValue; }
		}
	}

	public class SeriesAttributes
	{
		internal MarkerShape? marker;
		internal Action Changed;
		private bool visible = true;

		public Color AlternateColor { get; set; }
		public Color BorderColor { get; set; }
		public BorderEffect BorderEffect { get; set; }
		public Color Color { get; set; }
		public string Legend { get; set; }
		public short LineWidth { get; set; }
		public MarkerShape MarkerShape { get { return marker ?? MarkerShape.None; } set { marker = value; } }
		/// <summary>Showing or hiding a series redraws the chart.</summary>
		public bool Visible { get { return visible; } set { if (visible == value) return; visible = value; if (Changed != null) Changed(); } }
	}

	/// <summary>Series attributes by index; an index not yet reached is created on first access.</summary>
	public class SeriesCollection
	{
		private readonly List<SeriesAttributes> items = new List<SeriesAttributes>();
		internal Action Changed;

		public SeriesAttributes this[int index]
		{
			get
			{
				while (items.Count <= index) items.Add(new SeriesAttributes { Changed = Changed });
				return items[index];
			}
		}

		public void AddRange(SeriesAttributes[] series)
		{
			foreach (SeriesAttributes s in series) s.Changed = Changed;
			items.AddRange(series);
		}
	}

	public class PointAttributes
	{
		internal MarkerShape? marker;
		internal short? size;
		internal Color color = Color.Empty;
		private bool border = true;

		public bool Border { get { return border; } set { border = value; } }
		public Color Color { get { return color; } set { color = value; } }
		public MarkerShape MarkerShape { get { return marker ?? MarkerShape.None; } set { marker = value; } }
		public short MarkerSize { get { return size ?? 0; } set { size = value; } }
	}

	public class ConstantLine
	{
		private int width = 1;
		private double value;
		internal Action Changed;

		public AxisItem Axis { get; set; }
		public Color Color { get; set; }
		public DashStyle Style { get; set; }
		public string Text { get; set; }
		/// <summary>Moving the line redraws the chart.</summary>
		public double Value { get { return value; } set { this.value = value; if (Changed != null) Changed(); } }
		public int Width { get { return width; } set { width = value; } }
	}

	public class Stripe
	{
		private bool visible = true;
		private double from, to;
		internal Action Changed;

		public AxisItem Axis { get; set; }
		public Color Color { get; set; }
		/// <summary>Moving or showing the stripe redraws the chart.</summary>
		public double From { get { return from; } set { from = value; if (Changed != null) Changed(); } }
		public double To { get { return to; } set { to = value; if (Changed != null) Changed(); } }
		public bool Visible { get { return visible; } set { visible = value; if (Changed != null) Changed(); } }
	}

	/// <summary>Items by index, each created on first access (nothing adds them).</summary>
	public class ItemList<T> where T : new()
	{
		internal readonly List<T> items = new List<T>();
		internal Action<T> Created;

		public T this[int index]
		{
			get
			{
				while (items.Count <= index) { T item = new T(); if (Created != null) Created(item); items.Add(item); }
				return items[index];
			}
		}
	}

	public class ConstantLineCollection : ItemList<ConstantLine> { }

	public class StripeCollection : ItemList<Stripe> { }

	public class TitleCollection : ItemList<Title> { }

	/// <summary>Value(series, point) or IniValue(series, point) of a chart.</summary>
	public class ValueCollection
	{
		private readonly Chart chart;
		private readonly bool ini;

		internal ValueCollection(Chart chart, bool ini)
		{
			this.chart = chart;
			this.ini = ini;
		}

		public double this[int series, int point]
		{
			get { return chart.GetValue(ini, series, point); }
			set { chart.SetValue(ini, series, point, value); }
		}
	}

	/// <summary>The key (legend text) of each series.</summary>
	public class SeriesKeyCollection
	{
		internal readonly Dictionary<int, string> keys = new Dictionary<int, string>();

		public string this[int series]
		{
			get { string s; return keys.TryGetValue(series, out s) ? s : null; }
			set { keys[series] = value; }
		}
	}

	/// <summary>Point(series, point): the marker of one point, created on first access.</summary>
	public class PointCollection
	{
		internal readonly Dictionary<long, PointAttributes> points = new Dictionary<long, PointAttributes>();

		public PointAttributes this[int series, int point]
		{
			get
			{
				long key = ((long)series << 32) | (uint)point;
				PointAttributes p;
				if (!points.TryGetValue(key, out p)) points[key] = p = new PointAttributes();
				return p;
			}
		}

		internal PointAttributes Find(int series, int point)
		{
			PointAttributes p;
			points.TryGetValue(((long)series << 32) | (uint)point, out p);
			return p;
		}
	}

	public class DataEditor
	{
		public ToolAlignment Alignment { get; set; }
		public Color BackColor { get; set; }
		public Color BackColorData { get; set; }
		public Color BackColorDataAlternate { get; set; }
		public Color BackColorHeader { get; set; }
		public bool HideXValues { get; set; }
		public Color HorizontalGridColor { get; set; }
		public Color TextColorData { get; set; }
		public Color TextColorHeader { get; set; }
		public bool XValuesAsHeaders { get; set; }
	}

	/// <summary>The legend box and the series legend box.</summary>
	public class LegendBox
	{
		public ToolAlignment Alignment { get; set; }
		public bool AutoSize { get; set; }
		public Color BackColor { get; set; }
		public Docked Docked { get; set; }
		public int Height { get; set; }
		public Color TextColor { get; set; }
		public ToolBorder ToolBorder { get; set; }
		public int Width { get; set; }
	}

	public class Printer
	{
		private readonly Chart chart;

		internal Printer(Chart chart)
		{
			this.chart = chart;
		}

		public bool DrawBackground { get; set; }
		public Orientation Orientation { get; set; }

		/// <summary>Shows the chart, drawn on one page, in a print preview window.</summary>
		public void PrintPreview()
		{
			using (PrintDocument doc = new PrintDocument())
			using (PrintPreviewDialog dialog = new PrintPreviewDialog())
			{
				doc.DocumentName = chart.Name;
				doc.DefaultPageSettings.Landscape = Orientation == Orientation.Landscape;
				// Mono keeps a landscape page's bounds portrait: the chart stays inside both, margins kept.
				doc.PrintPage += (sender, e) => chart.Draw(e.Graphics, Rectangle.Intersect(e.MarginBounds,
					Rectangle.Inflate(e.PageBounds, -e.MarginBounds.Left, -e.MarginBounds.Top)), DrawBackground);
				dialog.Document = doc;
				dialog.ShowDialog(chart.FindForm());
			}
		}
	}
}

namespace SysaVo.ChartFX.Borders
{
	public enum ImageBorderType { Rectangular, Frame }

	public enum GradientType { Rectangular }

	/// <summary>A frame around the chart in one colour (Frame draws it wider).</summary>
	public class ImageBorder
	{
		public ImageBorder() { }

		public ImageBorder(ImageBorderType type)
		{
			Type = type;
		}

		public Color Color { get; set; }
		public ImageBorderType Type { get; set; }
	}

	/// <summary>A background shaded from ColorFrom (top) to ColorTo (bottom).</summary>
	public class GradientBackground
	{
		public Color ColorFrom { get; set; }
		public Color ColorTo { get; set; }
		public GradientType Type { get; set; }
	}
}

namespace SysaVo.ChartFX.GalleryObj
{
	/// <summary>The settings of the Surface gallery (Chart.GalleryObj while Gallery is Surface).</summary>
	public class Surface
	{
		public bool ShowBorders { get; set; }
	}
}

namespace SysaVo.ChartFX.Annotation
{
	/// <summary>An annotation object; its callers only create it.</summary>
	public class AnnotationX
	{
	}
}
