// Stand-in for the chart control that can't be had: the enumerations its callers name (values they cast from numbers are left unnamed).
namespace SysaVo.ChartFX
{
	public enum AxesStyle { None, Simple, Boxed }

	public enum AxisFormat { General, Number }

	/// <summary>X and AxisX are the horizontal axis, Y and Primary the value axis, AxisY2 the second value axis (the series of a surface).</summary>
	public enum AxisItem { X = 0, AxisX = 0, Y = 1, Primary = 1, AxisY2 = 2 }

	public enum AxisPosition { Bottom, Far }

	public enum BorderEffect { None, Plain3d, Raised, Etched, Emboss }

	/// <summary>The data set OpenData and CloseData work on: the values, or the start values of Gantt spans.</summary>
	public enum COD { Values, IniValues }

	public enum Docked { Top_Left = 1, Bottom_Left = 2 }

	public enum Gallery { Lines, Curve, Bar, Gantt, Surface }

	public enum LabelAlign { None = 0, CenterBaseLine = 1 }

	/// <summary>None draws no marker; unnamed numbers draw a square (even) or a circle (odd).</summary>
	public enum MarkerShape { None = 0, InvertedTriangle = 5 }

	public enum Orientation { Portrait, Landscape }

	public enum PersonalizedFlags { None = 0, Legend = 1 }

	public enum Scheme { Solid, Metallic }

	public enum Shadow { None = 0, Soft = 1, Light2 = 3, Left = 4 }

	public enum SmoothFlags { All = 7 }

	public enum TickMark { None, Outside, Cross }

	public enum ToolAlignment { Near, Far, No }

	public enum ToolBorder { Shaded = 2 }
}
