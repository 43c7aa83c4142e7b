// Stand-in for the KineticaRT gauge library: the needle, scale and thresholds of a Dial and the enums the program sets on them.
using System;
using System.Collections.ObjectModel;
using System.Drawing;

namespace KineticaRT.Controls
{
    public enum BorderStyles { None, Chisel }
    public enum FillStyles { Solid, SweepIn, SweepOut, Gradient }
    public enum NeedleRangeSources { Scale, UserDefined }
    public enum ScaleMarkPositions { Internal, Inside }
    public enum Shapes { Round, Ellipse }
    public enum ThresholdMarkStyles { Line }

    // Base of the parts a Dial paints: a change of a painted property tells the owning dial to repaint.
    public abstract class DialPart
    {
        internal Action Changed;

        protected void Set<T>(ref T field, T value)
        {
            field = value;
            Changed?.Invoke();
        }
    }

    // The needle points at Value; the part from FillStart to FillFinish of its length is drawn in FillColor when FillEnabled.
    public class DialNeedle : DialPart
    {
        private double val;
        private double length = 0.8;
        private double width = 0.05;
        private double fillStart;
        private double fillFinish = 1.0;
        private bool fillEnabled;
        private Color color = Color.Red;
        private Color fillColor = Color.Red;

        public double Value { get => val; set => Set(ref val, value); }
        public double Length { get => length; set => Set(ref length, value); }
        public double Width { get => width; set => Set(ref width, value); }
        public double FillStart { get => fillStart; set => Set(ref fillStart, value); }
        public double FillFinish { get => fillFinish; set => Set(ref fillFinish, value); }
        public bool FillEnabled { get => fillEnabled; set => Set(ref fillEnabled, value); }
        public Color Color { get => color; set => Set(ref color, value); }
        public Color FillColor { get => fillColor; set => Set(ref fillColor, value); }

        public double Minimum { get; set; }
        public double Maximum { get; set; } = 100;
        public double DefaultValue { get; set; }
        public bool AutoReturn { get; set; }
        public bool UpdateOnDrag { get; set; }
        public FillStyles FillStyle { get; set; }
        public NeedleRangeSources RangeSource { get; set; }
        public string Destination { get; set; } = "";
        public string Source { get; set; } = "";
    }

    // Angles are in degrees counter-clockwise from three o'clock; the scale starts at ZeroAngle with Minimum
    // and runs SweepAngle degrees clockwise (counter-clockwise when AntiClockwise) to Maximum.
    // Position and mark sizes are fractions of the dial's radius.
    public class DialScale : DialPart
    {
        private double minimum;
        private double maximum = 100;
        private double majorMarksRepeat = 10;
        private double majorMarksStart;
        private double position = 0.8;
        private double sweepAngle = 270;
        private double zeroAngle = 225;
        private double lineWidth = 1;
        private int decimalPlaces;
        private int labelEvery = 1;
        private int minorMarksDivisions;
        private bool antiClockwise;
        private Color color = Color.White;
        private ThresholdCollection thresholds;

        public DialScale()
        {
            Thresholds = new ThresholdCollection();
        }

        public double Minimum { get => minimum; set => Set(ref minimum, value); }
        public double Maximum { get => maximum; set => Set(ref maximum, value); }
        public double MajorMarksRepeat { get => majorMarksRepeat; set => Set(ref majorMarksRepeat, value); }
        public double MajorMarksStart { get => majorMarksStart; set => Set(ref majorMarksStart, value); }
        public double Position { get => position; set => Set(ref position, value); }
        public double SweepAngle { get => sweepAngle; set => Set(ref sweepAngle, value); }
        public double ZeroAngle { get => zeroAngle; set => Set(ref zeroAngle, value); }
        public double LineWidth { get => lineWidth; set => Set(ref lineWidth, value); }
        public int DecimalPlaces { get => decimalPlaces; set => Set(ref decimalPlaces, value); }
        // Every LabelEvery-th major mark carries its value.
        public int LabelEvery { get => labelEvery; set => Set(ref labelEvery, value); }
        // Minor marks split each gap between major marks into this many parts.
        public int MinorMarksDivisions { get => minorMarksDivisions; set => Set(ref minorMarksDivisions, value); }
        public bool AntiClockwise { get => antiClockwise; set => Set(ref antiClockwise, value); }
        public Color Color { get => color; set => Set(ref color, value); }

        public int LabelAfter { get; set; }
        public bool AutoAdjust { get; set; }
        public ScaleMarkPositions MarkPosition { get; set; }

        public ThresholdCollection Thresholds
        {
            get => thresholds;
            set
            {
                if (thresholds != null) thresholds.Changed = null;
                thresholds = value;
                if (thresholds != null) thresholds.Changed = () => Changed?.Invoke();
                Changed?.Invoke();
            }
        }
    }

    // A mark across the scale at Value, MarkSize long, in MarkColor.
    public class Threshold : DialPart
    {
        private double val;
        private double markSize = 0.1;
        private Color markColor = Color.Red;
        private bool enabled = true;

        public double Value { get => val; set => Set(ref val, value); }
        public double MarkSize { get => markSize; set => Set(ref markSize, value); }
        public Color MarkColor { get => markColor; set => Set(ref markColor, value); }
        public bool Enabled { get => enabled; set => Set(ref enabled, value); }

        public ThresholdMarkStyles MarkStyle { get; set; }
        public ScaleMarkPositions MarkPosition { get; set; }
    }

    public class ThresholdCollection : Collection<Threshold>
    {
        internal Action Changed;

        public ThresholdCollection()
        {
        }

        public ThresholdCollection(Threshold[] thresholds)
        {
            AddRange(thresholds);
        }

        public void AddRange(Threshold[] thresholds)
        {
            foreach (Threshold t in thresholds) Add(t);
        }

        protected override void InsertItem(int index, Threshold item)
        {
            base.InsertItem(index, item);
            item.Changed = () => Changed?.Invoke();
            Changed?.Invoke();
        }

        protected override void ClearItems()
        {
            foreach (Threshold t in this) t.Changed = null;
            base.ClearItems();
            Changed?.Invoke();
        }
    }
}
