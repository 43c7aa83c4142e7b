// Stand-in for the chart control that can't be had: a UserControl that stores its series data and draws it as lines, bars (Gallery.Bar), spans (Gallery.Gantt) or a coloured grid (Gallery.Surface).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace SysaVo.ChartFX
{
	public partial class Chart : UserControl
	{
		private static readonly Color[] palette =
		{
			Color.Blue, Color.Red, Color.Green, Color.Orange, Color.Magenta, Color.Teal, Color.Brown, Color.Olive,
			Color.Purple, Color.DeepSkyBlue, Color.Crimson, Color.LimeGreen, Color.Gold, Color.SlateBlue, Color.Chocolate, Color.DarkCyan,
		};

		// values[s][i] and iniValues[s][i]: NSeries lists of NValues numbers each.
		private readonly List<List<double>> values = new List<List<double>>();
		private readonly List<List<double>> iniValues = new List<List<double>>();
		private int nValues;
		// Bars unless set: the designers write Gallery only for the other galleries.
		private Gallery gallery = Gallery.Bar;
		private readonly global::SysaVo.ChartFX.GalleryObj.Surface surface = new global::SysaVo.ChartFX.GalleryObj.Surface();
		private bool invalidatePending;
		private ChartLayout screen;
		private int dragSeries = -1, dragPoint;

		public Chart()
		{
			SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer
				| ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
			Value = new ValueCollection(this, false);
			IniValue = new ValueCollection(this, true);
			SerKey = new SeriesKeyCollection();
			Point = new PointCollection();
			Series = new SeriesCollection { Changed = InvalidateOnce };
			ConstantLines = new ConstantLineCollection { Created = c => c.Changed = InvalidateOnce };
			Stripes = new StripeCollection { Created = s => s.Changed = InvalidateOnce };
			Titles = new TitleCollection();
			AxisX = new Axis();
			AxisY = new Axis();
			DataEditorObj = new DataEditor();
			LegendBoxObj = new LegendBox();
			SerLegBoxObj = new LegendBox();
			Printer = new Printer(this);
			AllowDrag = true;
			AllowEdit = true;
			InsideColor = Color.White;
			LineWidth = 1;
			MarkerSize = 4;
			TopGap = BottomGap = LeftGap = RightGap = 10;
		}

		/// <summary>Raised while the user drags a point with the mouse, after its value changed.</summary>
		public event EventHandler<PointLabelEventArgs> DataChangedByUser;

		// ---- data ----

		public ValueCollection Value { get; private set; }
		public ValueCollection IniValue { get; private set; }
		public SeriesKeyCollection SerKey { get; private set; }
		public PointCollection Point { get; private set; }
		public SeriesCollection Series { get; private set; }
		public ConstantLineCollection ConstantLines { get; private set; }
		public StripeCollection Stripes { get; private set; }
		public TitleCollection Titles { get; private set; }

		public int NSeries
		{
			get { return values.Count; }
			set
			{
				while (values.Count > value) { values.RemoveAt(values.Count - 1); iniValues.RemoveAt(iniValues.Count - 1); }
				while (values.Count < value) { values.Add(NewSeries()); iniValues.Add(NewSeries()); }
				InvalidateOnce();
			}
		}

		public int NValues
		{
			get { return nValues; }
			set
			{
				nValues = value;
				foreach (List<List<double>> set in new[] { values, iniValues })
					foreach (List<double> s in set)
					{
						if (s.Count > value) s.RemoveRange(value, s.Count - value);
						while (s.Count < value) s.Add(0);
					}
				InvalidateOnce();
			}
		}

		/// <summary>Opens a data set for writing; a count above 0 sets NSeries or NValues (both sets share them).</summary>
		public void OpenData(COD data, int nSeries, int nPoints)
		{
			// The data argument is ignored in this stub, so any call resizes both the Value and
			// the IniValue sets; in the chart library the COD flags passed to OpenData choose
			// which data set is opened.
			if (nSeries > 0) NSeries = nSeries;
			if (nPoints > 0) NValues = nPoints;
		}

		public void CloseData(COD data)
		{
			Invalidate();
		}

		private List<double> NewSeries()
		{
			List<double> s = new List<double>(nValues);
			for (int i = 0; i < nValues; i++) s.Add(0);
			return s;
		}

		/// <summary>A point outside the data reads as 0.</summary>
		internal double GetValue(bool ini, int series, int point)
		{
			List<List<double>> set = ini ? iniValues : values;
			if (series < 0 || point < 0 || series >= set.Count || point >= nValues) return 0;
			return set[series][point];
		}

		/// <summary>Writing past the data grows NSeries and NValues to hold the point.</summary>
		internal void SetValue(bool ini, int series, int point, double value)
		{
			if (series >= NSeries) NSeries = series + 1;
			if (point >= nValues) NValues = point + 1;
			(ini ? iniValues : values)[series][point] = value;
			InvalidateOnce();
		}

		private void InvalidateOnce()
		{
			if (invalidatePending) return;
			invalidatePending = true;
			Invalidate();
		}

		// ---- settings ----

		public bool AllowDrag { get; set; }
		public bool AllowEdit { get; set; }
		public int AngleX { get; set; }
		public int AngleY { get; set; }
		public AxesStyle AxesStyle { get; set; }
		public Axis AxisX { get; private set; }
		public Axis AxisY { get; private set; }
		/// <summary>A Borders.GradientBackground paints the background.</summary>
		public object BackObject { get; set; }
		public bool Border { get; set; }
		public Color BorderColor { get; set; }
		public BorderEffect BorderEffect { get; set; }
		/// <summary>A Borders.ImageBorder draws a frame.</summary>
		public object BorderObject { get; set; }
		public int BottomGap { get; set; }
		/// <summary>
		/// Chart3D, View3D, View3DDepth, View3DLight, AngleX, AngleY and Perspective are only
		/// stored in this stub and the chart is always drawn flat, unlike the chart library, which
		/// draws a 3D chart when Chart3D is set.
		/// </summary>
		public bool Chart3D { get; set; }
		public bool Cluster { get; set; }
		public bool ContextMenus { get; set; }
		public short CylSides { get; set; }
		public DataEditor DataEditorObj { get; private set; }
		public Gallery Gallery { get { return gallery; } set { gallery = value; InvalidateOnce(); } }
		/// <summary>The settings object of the current gallery (a GalleryObj.Surface for Surface).</summary>
		public object GalleryObj { get { return gallery == Gallery.Surface ? surface : null; } }
		public Color InsideColor { get; set; }
		public int LeftGap { get; set; }
		public LegendBox LegendBoxObj { get; private set; }
		public int LineWidth { get; set; }
		public MarkerShape MarkerShape { get; set; }
		public short MarkerSize { get; set; }
		public short MarkerStep { get; set; }
		public bool MultipleColors { get; set; }
		public PersonalizedFlags PersonalizedFlags { get; set; }
		public string PersonalizedName { get; set; }
		public int Perspective { get; set; }
		public LabelAlign PointLabelAlign { get; set; }
		public short PointLabelAngle { get; set; }
		public Printer Printer { get; private set; }
		public int RightGap { get; set; }
		public Scheme Scheme { get; set; }
		/// <summary>Shows the series legend (SerKey, else Series(i).Legend) at the right.</summary>
		public bool SerLegBox { get; set; }
		public LegendBox SerLegBoxObj { get; private set; }
		public bool ShowTips { get; set; }
		public SmoothFlags SmoothFlags { get; set; }
		public int TopGap { get; set; }
		public bool View3D { get; set; }
		public int View3DDepth { get; set; }
		public Shadow View3DLight { get; set; }
		public short Volume { get; set; }
		public int WallWidth { get; set; }

		// ---- layout ----

		/// <summary>Maps one axis between values and pixels.</summary>
		internal sealed class AxisScale
		{
			public double Min, Max;
			public float From, To;

			public float Px(double v)
			{
				double p = From + (v - Min) / (Max - Min) * (To - From);
				if (double.IsNaN(p)) return From;
				return (float)Math.Max(-100000, Math.Min(100000, p));
			}

			public double Val(float px)
			{
				return Min + (px - From) / (To - From) * (Max - Min);
			}
		}

		/// <summary>Where things go in one drawing: the plot rectangle and its two scales.</summary>
		internal sealed class ChartLayout
		{
			public Rectangle Bounds, Plot, Legend;
			public AxisScale X, Y;
			public bool Bars;
			public int Shown;
			public float TitleLeft;
		}

		private bool Category { get { return gallery == Gallery.Lines || gallery == Gallery.Curve || gallery == Gallery.Bar; } }

		private List<int> VisibleSeries()
		{
			List<int> list = new List<int>();
			for (int s = 0; s < values.Count; s++) if (Series[s].Visible) list.Add(s);
			return list;
		}

		private ChartLayout MakeLayout(Graphics g, Rectangle bounds)
		{
			ChartLayout lay = new ChartLayout { Bounds = bounds, Bars = gallery == Gallery.Bar, Shown = VisibleSeries().Count };
			Rectangle r = bounds;
			int frame = BorderObject is Borders.ImageBorder ? (((Borders.ImageBorder)BorderObject).Type == Borders.ImageBorderType.Frame ? 4 : 1) : 0;
			if (Border) frame = Math.Max(frame, 1);
			r.Inflate(-frame, -frame);
			int top = r.Top + TopGap, bottom = r.Bottom - BottomGap, left = r.Left + LeftGap, right = r.Right - RightGap;
			lay.TitleLeft = left;
			foreach (Title t in Titles.items)
				if (!string.IsNullOrEmpty(t.Text)) top += (int)g.MeasureString(t.Text, t.Font ?? Font).Height + 2;

			// The horizontal axis is AxisX, but the value axis (AxisY) for Gantt spans.
			Axis across = gallery == Gallery.Gantt ? AxisY : AxisX;
			Axis up = gallery == Gallery.Gantt ? AxisX : AxisY;
			int labelHeight = (int)g.MeasureString("0", across.Font ?? Font).Height + 2;
			if (across.Visible)
			{
				if (across.Position == AxisPosition.Far && gallery != Gallery.Gantt) top += labelHeight; else bottom -= labelHeight;
				if (!string.IsNullOrEmpty(across.Title.Text)) bottom -= (int)g.MeasureString(across.Title.Text, across.Title.Font ?? Font).Height;
			}

			if (SerLegBox)
			{
				int width = SerLegBoxObj.Width;
				if (width <= 0 || SerLegBoxObj.AutoSize)
					foreach (int s in VisibleSeries()) width = Math.Max(width, (int)g.MeasureString(SeriesText(s), Font).Width + 22);
				width = Math.Min(width, (right - left) / 2);
				lay.Legend = new Rectangle(right - width, top, width, bottom - top);
				right -= width + 4;
			}

			// Value scale (vertical, horizontal for Gantt).
			AxisScale v = new AxisScale();
			if (AxisY.Max > AxisY.Min) { v.Min = AxisY.Min; v.Max = AxisY.Max; }
			else
			{
				v.Min = double.MaxValue; v.Max = double.MinValue;
				foreach (int s in VisibleSeries())
					for (int i = 0; i < nValues; i++)
					{
						Widen(v, values[s][i]);
						if (gallery == Gallery.Gantt) Widen(v, iniValues[s][i]);
					}
				if (lay.Bars) Widen(v, 0);
				if (v.Min > v.Max) { v.Min = 0; v.Max = 1; }
				if (v.Min == v.Max) { v.Min -= 1; v.Max += 1; }
			}

			if (up.Visible && gallery != Gallery.Surface && gallery != Gallery.Gantt)
			{
				float w = 0;
				for (double t = FirstStep(v.Min, AxisStep(up, v)); t <= v.Max; t += AxisStep(up, v))
					w = Math.Max(w, g.MeasureString(up.Label(t), up.Font ?? Font).Width);
				left += (int)w + 4;
				if (!string.IsNullOrEmpty(up.Title.Text)) left += (int)g.MeasureString(up.Title.Text, up.Title.Font ?? Font).Height;
			}

			lay.Plot = Rectangle.FromLTRB(left, top, Math.Max(left + 1, right), Math.Max(top + 1, bottom));

			// Point scale (horizontal).
			AxisScale x = new AxisScale();
			if (gallery == Gallery.Surface)
			{
				// Cell i is centred on AxisX.Min + i.
				double first = AxisX.Max > AxisX.Min ? AxisX.Min : 0;
				x.Min = first - 0.5; x.Max = first + Math.Max(1, nValues) - 0.5;
			}
			else if (AxisX.Max > AxisX.Min) { x.Min = AxisX.Min * AxisX.PointsPerUnit; x.Max = AxisX.Max * AxisX.PointsPerUnit; }
			else { x.Min = 0; x.Max = lay.Bars ? Math.Max(1, nValues) : Math.Max(1, nValues - 1); }

			if (gallery == Gallery.Gantt)
			{
				// Values run across; each series is one row, series 0 on top.
				v.From = lay.Plot.Left; v.To = lay.Plot.Right;
				x.Min = -0.5; x.Max = Math.Max(1, values.Count) - 0.5;
				x.From = lay.Plot.Top; x.To = lay.Plot.Bottom;
				lay.X = v; lay.Y = x;
			}
			else
			{
				x.From = AxisX.Inverted ? lay.Plot.Right : lay.Plot.Left;
				x.To = AxisX.Inverted ? lay.Plot.Left : lay.Plot.Right;
				v.From = lay.Plot.Bottom; v.To = lay.Plot.Top;
				lay.X = x; lay.Y = v;
			}
			return lay;
		}

		private static void Widen(AxisScale s, double v)
		{
			if (double.IsNaN(v) || double.IsInfinity(v)) return;
			s.Min = Math.Min(s.Min, v);
			s.Max = Math.Max(s.Max, v);
		}

		private static double NiceStep(double range)
		{
			if (range <= 0 || double.IsNaN(range) || double.IsInfinity(range)) return 1;
			double rough = range / 8, pow = Math.Pow(10, Math.Floor(Math.Log10(rough))), f = rough / pow;
			return (f < 1.5 ? 1 : f < 3.5 ? 2 : f < 7.5 ? 5 : 10) * pow;
		}

		private static double AxisStep(Axis a, AxisScale s)
		{
			// A step far too fine for the range (an unscaled axis) falls back to a round one.
			return a.Step > 0 && (s.Max - s.Min) / a.Step <= 500 ? a.Step : NiceStep(s.Max - s.Min);
		}

		private static double FirstStep(double min, double step)
		{
			return Math.Ceiling(min / step - 1e-9) * step;
		}

		/// <summary>The pixel of point (series, point) as drawn: line vertex, bar top, span end or cell centre.</summary>
		private PointF PointPixel(ChartLayout lay, int series, int point)
		{
			double v = GetValue(false, series, point);
			if (gallery == Gallery.Gantt) return new PointF(lay.X.Px(v), lay.Y.Px(series));
			if (gallery == Gallery.Surface)
				return new PointF(lay.X.Px((AxisX.Max > AxisX.Min ? AxisX.Min : 0) + point), lay.Plot.Bottom - (series + 0.5f) * lay.Plot.Height / Math.Max(1, values.Count));
			if (!lay.Bars) return new PointF(lay.X.Px(point), lay.Y.Px(v));
			int slot = Math.Max(0, VisibleSeries().IndexOf(series));
			double width = 0.8 / Math.Max(1, lay.Shown);
			return new PointF(lay.X.Px(point + 0.1 + (slot + 0.5) * width), lay.Y.Px(v));
		}

		/// <summary>The pixel, in the control, of the marker of point b of series a.</summary>
		public System.Drawing.Point MarkerToPixel(int a, int b)
		{
			using (Graphics g = CreateGraphics())
			{
				PointF p = PointPixel(MakeLayout(g, ClientRectangle), a, b);
				return new System.Drawing.Point((int)Math.Round(p.X), (int)Math.Round(p.Y));
			}
		}

		private string SeriesText(int s)
		{
			return SerKey[s] ?? Series[s].Legend ?? "";
		}

		private Color SeriesColor(int s)
		{
			Color c = Series[s].Color;
			return c.IsEmpty ? palette[s % palette.Length] : c;
		}

		// ---- painting ----

		protected override void OnPaint(PaintEventArgs e)
		{
			invalidatePending = false;
			base.OnPaint(e);
			screen = Draw(e.Graphics, ClientRectangle, true);
		}

		/// <summary>Draws the whole chart into bounds (the screen, or a printed page).</summary>
		internal ChartLayout Draw(Graphics g, Rectangle bounds, bool background)
		{
			ChartLayout lay = MakeLayout(g, bounds);
			Borders.GradientBackground gradient = BackObject as Borders.GradientBackground;
			if (background && gradient != null)
				using (LinearGradientBrush b = new LinearGradientBrush(bounds, gradient.ColorFrom, gradient.ColorTo, LinearGradientMode.Vertical))
					g.FillRectangle(b, bounds);
			else if (background)
				using (SolidBrush b = new SolidBrush(BackColor)) g.FillRectangle(b, bounds);

			Borders.ImageBorder frame = BorderObject as Borders.ImageBorder;
			if (frame != null)
			{
				int w = frame.Type == Borders.ImageBorderType.Frame ? 4 : 1;
				using (Pen p = new Pen(frame.Color, w)) g.DrawRectangle(p, bounds.X + w / 2, bounds.Y + w / 2, bounds.Width - w, bounds.Height - w);
			}
			if (Border)
				using (Pen p = new Pen(BorderColor.IsEmpty ? Color.Black : BorderColor)) g.DrawRectangle(p, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1);

			float y = bounds.Top + TopGap;
			foreach (Title t in Titles.items)
				if (!string.IsNullOrEmpty(t.Text))
				{
					Font f = t.Font ?? Font;
					SizeF size = g.MeasureString(t.Text, f);
					using (SolidBrush b = new SolidBrush(t.TextColor.IsEmpty ? ForeColor : t.TextColor))
						g.DrawString(t.Text, f, b, bounds.Left + (bounds.Width - size.Width) / 2, y);
					y += size.Height + 2;
				}

			if (!InsideColor.IsEmpty && InsideColor != Color.Transparent)
				using (SolidBrush b = new SolidBrush(InsideColor)) g.FillRectangle(b, lay.Plot);

			if (gallery == Gallery.Surface) DrawSurface(g, lay);
			else
			{
				DrawStripes(g, lay);
				DrawGrid(g, lay);
				g.SetClip(lay.Plot);
				g.SmoothingMode = SmoothingMode.AntiAlias;
				if (gallery == Gallery.Gantt) DrawSpans(g, lay);
				else if (lay.Bars) DrawBars(g, lay);
				else DrawLines(g, lay);
				g.SmoothingMode = SmoothingMode.Default;
				g.ResetClip();
			}
			DrawConstantLines(g, lay);
			if (AxesStyle != AxesStyle.None)
				using (Pen p = new Pen(AxisY.Line.Color)) g.DrawRectangle(p, lay.Plot);
			if (SerLegBox) DrawLegend(g, lay);
			return lay;
		}

		private static Pen GridPen(AxisLine line)
		{
			Pen p = new Pen(line.Color.IsEmpty ? Color.Silver : line.Color) { DashStyle = line.Style };
			p.StartCap = line.StartCap;
			return p;
		}

		/// <summary>Grid lines at every Step (and MinorStep) of both axes, and the labels of the visible axes.</summary>
		private void DrawGrid(Graphics g, ChartLayout lay)
		{
			bool gantt = gallery == Gallery.Gantt;
			Axis across = gantt ? AxisY : AxisX, up = gantt ? AxisX : AxisY;
			double offset = lay.Bars ? 0.5 : 0;

			// Across: positions t (points, or values for Gantt), drawn at t + offset.
			AxisScale xs = lay.X;
			double step = AxisStep(across, xs);
			if (!gantt && across.Step <= 0) step = Math.Max(1, step);
			if (across.MinorGridlines && across.MinorStep > 0)
				using (Pen p = GridPen(across.MinorGrid))
					for (double t = FirstStep(xs.Min - offset, across.MinorStep); t + offset <= xs.Max && Math.Abs(xs.Px(across.MinorStep) - xs.Px(0)) >= 3; t += across.MinorStep)
						g.DrawLine(p, xs.Px(t + offset), lay.Plot.Top, xs.Px(t + offset), lay.Plot.Bottom);
			Font font = across.Font ?? Font;
			RectangleF last = RectangleF.Empty;
			using (Pen p = GridPen(across.Grid))
			using (SolidBrush b = new SolidBrush(across.TextColor.IsEmpty ? ForeColor : across.TextColor))
				for (double t = FirstStep(xs.Min - offset, step); t + offset <= xs.Max + 1e-9; t += step)
				{
					float px = xs.Px(t + offset);
					if (across.Gridlines && Math.Abs(xs.Px(step) - xs.Px(0)) >= 3) g.DrawLine(p, px, lay.Plot.Top, px, lay.Plot.Bottom);
					if (!across.Visible) continue;
					string text = across.Label(t);
					SizeF size = g.MeasureString(text, font);
					float top = across.Position == AxisPosition.Far && !gantt ? lay.Plot.Top - size.Height - 1 : lay.Plot.Bottom + 1;
					RectangleF box = new RectangleF(Math.Min(px - size.Width / 2, lay.Bounds.Right - size.Width), top, size.Width + 4, size.Height);
					if (!last.IsEmpty && last.IntersectsWith(box)) continue;
					last = box;
					g.DrawString(text, font, b, box.Left, top);
				}
			if (across.Visible && !string.IsNullOrEmpty(across.Title.Text))
				DrawAxisTitle(g, across, lay.Plot.Left + lay.Plot.Width / 2f, lay.Plot.Bottom + g.MeasureString("0", font).Height + 2, false);

			if (gantt) return;

			// Up: values.
			AxisScale ys = lay.Y;
			step = AxisStep(up, ys);
			if (up.MinorGridlines && up.MinorStep > 0)
				using (Pen p = GridPen(up.MinorGrid))
					for (double t = FirstStep(ys.Min, up.MinorStep); t <= ys.Max && Math.Abs(ys.Px(up.MinorStep) - ys.Px(0)) >= 3; t += up.MinorStep)
						g.DrawLine(p, lay.Plot.Left, ys.Px(t), lay.Plot.Right, ys.Px(t));
			font = up.Font ?? Font;
			last = RectangleF.Empty;
			using (Pen p = GridPen(up.Grid))
			using (SolidBrush b = new SolidBrush(up.TextColor.IsEmpty ? ForeColor : up.TextColor))
				for (double t = FirstStep(ys.Min, step); t <= ys.Max + 1e-9; t += step)
				{
					float py = ys.Px(t);
					if (up.Gridlines && Math.Abs(ys.Px(step) - ys.Px(0)) >= 3) g.DrawLine(p, lay.Plot.Left, py, lay.Plot.Right, py);
					if (!up.Visible) continue;
					string text = up.Label(t);
					SizeF size = g.MeasureString(text, font);
					RectangleF box = new RectangleF(lay.Plot.Left - size.Width - 2, py - size.Height / 2, size.Width, size.Height);
					if (!last.IsEmpty && last.IntersectsWith(box)) continue;
					last = box;
					g.DrawString(text, font, b, box.Left, box.Top);
				}
			if (up.Visible && !string.IsNullOrEmpty(up.Title.Text))
				DrawAxisTitle(g, up, lay.TitleLeft, lay.Plot.Top + lay.Plot.Height / 2f, true);
		}

		private void DrawAxisTitle(Graphics g, Axis a, float x, float y, bool vertical)
		{
			Font f = a.Title.Font ?? Font;
			SizeF size = g.MeasureString(a.Title.Text, f);
			using (SolidBrush b = new SolidBrush(a.Title.TextColor.IsEmpty ? ForeColor : a.Title.TextColor))
			{
				if (!vertical) { g.DrawString(a.Title.Text, f, b, x - size.Width / 2, y); return; }
				// Vertical titles sit at the left edge of the chart, read bottom to top.
				GraphicsState state = g.Save();
				g.TranslateTransform(x, y + size.Width / 2);
				g.RotateTransform(-90);
				g.DrawString(a.Title.Text, f, b, 0, 0);
				g.Restore(state);
			}
		}

		private void DrawStripes(Graphics g, ChartLayout lay)
		{
			foreach (Stripe s in Stripes.items)
			{
				if (!s.Visible || s.Color.IsEmpty) continue;
				using (SolidBrush b = new SolidBrush(s.Color))
				{
					// Spans run across the value axis of a Gantt chart, so its X stripes lie flat.
					bool vertical = (s.Axis == AxisItem.X) != (gallery == Gallery.Gantt);
					AxisScale sc = vertical ? lay.X : lay.Y;
					float a = sc.Px(s.From), c = sc.Px(s.To);
					RectangleF r = vertical
						? RectangleF.FromLTRB(Math.Min(a, c), lay.Plot.Top, Math.Max(a, c), lay.Plot.Bottom)
						: RectangleF.FromLTRB(lay.Plot.Left, Math.Min(a, c), lay.Plot.Right, Math.Max(a, c));
					r.Intersect(lay.Plot);
					g.FillRectangle(b, r);
				}
			}
		}

		private void DrawConstantLines(Graphics g, ChartLayout lay)
		{
			foreach (ConstantLine c in ConstantLines.items)
			{
				using (Pen p = new Pen(c.Color.IsEmpty ? Color.Black : c.Color, Math.Max(1, c.Width)) { DashStyle = c.Style })
				{
					float x1, y1, x2, y2;
					bool vertical = (c.Axis == AxisItem.X) != (gallery == Gallery.Gantt);
					if (vertical)
					{
						x1 = x2 = lay.X.Px(c.Value);
						y1 = lay.Plot.Top; y2 = lay.Plot.Bottom;
					}
					else
					{
						x1 = lay.Plot.Left; x2 = lay.Plot.Right;
						// On a surface the value lines mark a series row.
						y1 = y2 = gallery == Gallery.Surface
							? lay.Plot.Bottom - ((float)c.Value + 0.5f) * lay.Plot.Height / Math.Max(1, values.Count)
							: lay.Y.Px(c.Value);
					}
					if (x1 < lay.Plot.Left - 1 || x1 > lay.Plot.Right + 1 || y1 < lay.Plot.Top - 1 || y1 > lay.Plot.Bottom + 1) continue;
					g.DrawLine(p, x1, y1, x2, y2);
					if (!string.IsNullOrEmpty(c.Text))
						using (SolidBrush b = new SolidBrush(p.Color))
							g.DrawString(c.Text, Font, b, vertical ? x1 + 2 : x1 + 2, vertical ? y1 + 2 : y1 - Font.Height - 1);
				}
			}
		}

		private void DrawLines(Graphics g, ChartLayout lay)
		{
			foreach (int s in VisibleSeries())
			{
				if (nValues == 0) continue;
				PointF[] pts = new PointF[nValues];
				for (int i = 0; i < nValues; i++) pts[i] = PointPixel(lay, s, i);
				int width = Series[s].LineWidth > 0 ? Series[s].LineWidth : LineWidth;
				using (Pen p = new Pen(SeriesColor(s), Math.Max(1, width)))
				{
					if (pts.Length > 1 && gallery == Gallery.Curve) g.DrawCurve(p, pts, 0.5f);
					else if (pts.Length > 1) g.DrawLines(p, pts);
				}
				for (int i = 0; i < nValues; i++) DrawMarker(g, s, i, pts[i]);
			}
		}

		private void DrawBars(Graphics g, ChartLayout lay)
		{
			float width = Math.Abs(lay.X.Px(0.8 / Math.Max(1, lay.Shown)) - lay.X.Px(0));
			float baseLine = lay.Y.Px(Math.Max(lay.Y.Min, Math.Min(lay.Y.Max, 0)));
			foreach (int s in VisibleSeries())
				using (SolidBrush b = new SolidBrush(SeriesColor(s)))
					for (int i = 0; i < nValues; i++)
					{
						PointF top = PointPixel(lay, s, i);
						g.FillRectangle(b, top.X - width / 2, Math.Min(top.Y, baseLine), Math.Max(1, width), Math.Abs(baseLine - top.Y));
					}
		}

		/// <summary>Gantt: each series is a row; each point a span from its IniValue to its Value.</summary>
		private void DrawSpans(Graphics g, ChartLayout lay)
		{
			float rowHeight = lay.Plot.Height / (float)Math.Max(1, values.Count);
			float height = rowHeight * 0.6f / Math.Max(1, nValues);
			foreach (int s in VisibleSeries())
				using (SolidBrush b = new SolidBrush(SeriesColor(s)))
					for (int i = 0; i < nValues; i++)
					{
						float a = lay.X.Px(iniValues[s][i]), c = lay.X.Px(values[s][i]);
						float top = lay.Y.Px(s) - rowHeight * 0.3f + i * height;
						g.FillRectangle(b, Math.Min(a, c), top, Math.Max(1, Math.Abs(c - a)), height);
					}
		}

		/// <summary>Surface: a cell per point and series (series 0 at the bottom), coloured blue (AxisY.Min) to white to red (AxisY.Max).</summary>
		private void DrawSurface(Graphics g, ChartLayout lay)
		{
			float cellW = Math.Abs(lay.X.Px(1) - lay.X.Px(0));
			float cellH = lay.Plot.Height / (float)Math.Max(1, values.Count);
			double mid = (lay.Y.Min + lay.Y.Max) / 2, half = (lay.Y.Max - lay.Y.Min) / 2;
			using (Pen border = new Pen(Color.Gray))
				for (int s = 0; s < values.Count; s++)
					for (int i = 0; i < nValues; i++)
					{
						PointF c = PointPixel(lay, s, i);
						double t = Math.Max(-1, Math.Min(1, (values[s][i] - mid) / half));
						int fade = (int)(200 * Math.Abs(t));
						Color color = t >= 0 ? Color.FromArgb(255, 255 - fade, 255 - fade) : Color.FromArgb(255 - fade, 255 - fade, 255);
						using (SolidBrush b = new SolidBrush(color)) g.FillRectangle(b, c.X - cellW / 2, c.Y - cellH / 2, cellW, cellH);
						if (surface.ShowBorders) g.DrawRectangle(border, c.X - cellW / 2, c.Y - cellH / 2, cellW, cellH);
					}
			if (!AxisX.Visible) return;
			RectangleF last = RectangleF.Empty;
			using (SolidBrush b = new SolidBrush(AxisX.TextColor.IsEmpty ? ForeColor : AxisX.TextColor))
				for (int i = 0; i < nValues; i += Math.Max(1, (int)AxisX.Step))
				{
					PointF c = PointPixel(lay, 0, i);
					string text = AxisX.Label((AxisX.Max > AxisX.Min ? AxisX.Min : 0) + i);
					SizeF size = g.MeasureString(text, AxisX.Font ?? Font);
					RectangleF box = new RectangleF(c.X - size.Width / 2, lay.Plot.Bottom + 1, size.Width + 4, size.Height);
					if (!last.IsEmpty && last.IntersectsWith(box)) continue;
					last = box;
					g.DrawString(text, AxisX.Font ?? Font, b, box.Left, box.Top);
				}
		}

		private void DrawMarker(Graphics g, int s, int i, PointF at)
		{
			PointAttributes pa = Point.Find(s, i);
			MarkerShape shape = pa != null && pa.marker.HasValue ? pa.marker.Value : Series[s].marker ?? MarkerShape;
			if (shape == MarkerShape.None) return;
			float r = (pa != null && pa.size.HasValue ? pa.size.Value : MarkerSize) / 2f + 1;
			Color color = pa != null && !pa.color.IsEmpty ? pa.color : SeriesColor(s);
			using (SolidBrush b = new SolidBrush(color))
			using (Pen p = new Pen(Color.Black))
			{
				bool outline = pa == null || pa.Border;
				if (shape == MarkerShape.InvertedTriangle)
				{
					PointF[] tri = { new PointF(at.X - r, at.Y - r), new PointF(at.X + r, at.Y - r), new PointF(at.X, at.Y + r) };
					g.FillPolygon(b, tri);
					if (outline) g.DrawPolygon(p, tri);
				}
				else if ((int)shape % 2 == 0)
				{
					g.FillRectangle(b, at.X - r, at.Y - r, 2 * r, 2 * r);
					if (outline) g.DrawRectangle(p, at.X - r, at.Y - r, 2 * r, 2 * r);
				}
				else
				{
					g.FillEllipse(b, at.X - r, at.Y - r, 2 * r, 2 * r);
					if (outline) g.DrawEllipse(p, at.X - r, at.Y - r, 2 * r, 2 * r);
				}
			}
		}

		private void DrawLegend(Graphics g, ChartLayout lay)
		{
			Rectangle r = lay.Legend;
			float y = r.Top;
			float line = Font.GetHeight(g) + 2;
			using (SolidBrush text = new SolidBrush(SerLegBoxObj.TextColor.IsEmpty ? ForeColor : SerLegBoxObj.TextColor))
				foreach (int s in VisibleSeries())
				{
					if (y + line > r.Bottom) break;
					using (SolidBrush b = new SolidBrush(SeriesColor(s))) g.FillRectangle(b, r.Left + 2, y + line / 2 - 5, 14, 10);
					g.DrawString(SeriesText(s), Font, text, new RectangleF(r.Left + 20, y, r.Width - 20, line));
					y += line;
				}
		}

		// ---- dragging a point ----

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			dragSeries = -1;
			// Points move while AllowEdit holds (the callers set AllowDrag with AllowDrop, the control's drag and drop).
			if (!AllowEdit || e.Button != MouseButtons.Left || !Category || screen == null) return;
			float best = 36;
			foreach (int s in VisibleSeries())
				for (int i = 0; i < nValues; i++)
				{
					PointF p = PointPixel(screen, s, i);
					float d = (p.X - e.X) * (p.X - e.X) + (p.Y - e.Y) * (p.Y - e.Y);
					if (d < best) { best = d; dragSeries = s; dragPoint = i; } // where points coincide, the first series
				}
			if (dragSeries >= 0) Capture = true;
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (dragSeries < 0 || screen == null) return;
			double v = screen.Y.Val(Math.Max(screen.Plot.Top, Math.Min(screen.Plot.Bottom, e.Y)));
			if (v == values[dragSeries][dragPoint]) return;
			values[dragSeries][dragPoint] = v;
			Invalidate();
			EventHandler<PointLabelEventArgs> handler = DataChangedByUser;
			if (handler != null) handler(this, new PointLabelEventArgs());
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);
			if (dragSeries >= 0) Capture = false;
			dragSeries = -1;
		}
	}
}
