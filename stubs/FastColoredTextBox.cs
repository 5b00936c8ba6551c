// Stand-in for the FastColoredTextBox control (namespace FastColoredTextBoxNS), which no registry here serves. The
// program's log view txtLog (frmConfig) is one. This control keeps lines of characters with a style bit per
// character, finds and styles text by regular expression, paints each style's colours, wraps at the control's width
// and raises TextChangedDelayed after changes. Only the members the program calls.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace FastColoredTextBoxNS
{
    /// <summary>
    /// This stub has only one member, while the real enum also has WordWrapControlWidth,
    /// WordWrapPreferredWidth, CharWrapPreferredWidth and Custom.
    /// </summary>
    public enum WordWrapMode
    {
        CharWrapControlWidth
    }

    /// <summary>
    /// A place in the text: column, then line.
    /// </summary>
    public struct Place
    {
        public int iChar;
        public int iLine;

        public Place(int iChar, int iLine)
        {
            this.iChar = iChar;
            this.iLine = iLine;
        }

        internal int CompareTo(Place other)
        {
            return iLine != other.iLine ? iLine.CompareTo(other.iLine) : iChar.CompareTo(other.iChar);
        }
    }

    /// <summary>
    /// Text colour, background and font style that a range of characters can be given.
    /// </summary>
    public class TextStyle
    {
        internal readonly Brush fore;
        internal readonly Brush back;
        internal readonly FontStyle fontStyle;

        public TextStyle(Brush foreBrush, Brush backgroundBrush, FontStyle fontStyle)
        {
            fore = foreBrush;
            back = backgroundBrush;
            this.fontStyle = fontStyle;
        }
    }

    /// <summary>
    /// One line of text; each character has a mask of the control's styles.
    /// </summary>
    public class Line
    {
        internal readonly StringBuilder text = new StringBuilder();
        internal readonly List<int> styles = new List<int>();

        public Brush BackgroundBrush { get; set; }

        public int Count
        {
            get { return text.Length; }
        }
    }

    public class TextChangedEventArgs : EventArgs
    {
        internal TextChangedEventArgs(Range changedRange)
        {
            ChangedRange = changedRange;
        }

        public Range ChangedRange { get; private set; }
    }

    /// <summary>
    /// The text between two places. Regular expressions are matched line by line.
    /// </summary>
    public class Range
    {
        private readonly FastColoredTextBox tb;
        private Place start;
        private Place end;

        internal Range(FastColoredTextBox tb, Place start, Place end)
        {
            this.tb = tb;
            this.start = start;
            this.end = end;
        }

        /// <summary>
        /// Setting Start moves the caret there and empties the selection; set End after it to select.
        /// </summary>
        public Place Start
        {
            get { return start; }
            set { start = end = value; tb.SelectionMoved(this); }
        }

        public Place End
        {
            get { return end; }
            set { end = value; tb.SelectionMoved(this); }
        }

        internal Place From
        {
            get { return start.CompareTo(end) <= 0 ? start : end; }
        }

        internal Place To
        {
            get { return start.CompareTo(end) <= 0 ? end : start; }
        }

        public Range Clone()
        {
            return new Range(tb, start, end);
        }

        public void BeginUpdate()
        {
            tb.BeginUpdate();
        }

        public void EndUpdate()
        {
            tb.EndUpdate();
        }

        public bool Contains(Place place)
        {
            return From.CompareTo(place) <= 0 && place.CompareTo(To) <= 0;
        }

        public void ClearStyle(params TextStyle[] styles)
        {
            // No style given clears them all.
            int mask = styles.Length == 0 ? ~0 : 0;
            foreach (TextStyle style in styles)
                mask |= tb.StyleBit(style);
            foreach (Range part in LineParts())
                for (int i = part.start.iChar; i < part.end.iChar; i++)
                    tb[part.start.iLine].styles[i] &= ~mask;
            tb.Restyled();
        }

        /// <summary>
        /// Gives the style to every match, or to its group named "range" where the pattern has one.
        /// </summary>
        public void SetStyle(TextStyle style, string regexPattern)
        {
            int bit = tb.StyleBit(style);
            Regex regex = new Regex(regexPattern);
            int group = Math.Max(0, regex.GroupNumberFromName("range"));
            foreach (Range found in Matches(regex, group))
                for (int i = found.start.iChar; i < found.end.iChar; i++)
                    tb[found.start.iLine].styles[i] |= bit;
            tb.Restyled();
        }

        public IEnumerable<Range> GetRangesByLines(string regexPattern, RegexOptions options)
        {
            return Matches(new Regex(regexPattern, options), 0);
        }

        public IEnumerable<Range> GetRanges(string regexPattern)
        {
            // In this stub GetRanges matches each line separately, like GetRangesByLines. The real
            // control's GetRanges matches over the range's whole text, so a match there can span
            // lines.
            return GetRangesByLines(regexPattern, RegexOptions.None);
        }

        private IEnumerable<Range> Matches(Regex regex, int group)
        {
            foreach (Range part in LineParts())
            {
                string text = tb[part.start.iLine].text.ToString(part.start.iChar, part.end.iChar - part.start.iChar);
                foreach (Match match in regex.Matches(text))
                {
                    Group found = match.Groups[group];
                    if (found.Success)
                        yield return new Range(tb, new Place(part.start.iChar + found.Index, part.start.iLine), new Place(part.start.iChar + found.Index + found.Length, part.start.iLine));
                }
            }
        }

        // The part of each line that lies in this range, clipped to the text as it is now.
        private IEnumerable<Range> LineParts()
        {
            Place from = From, to = To;
            for (int i = from.iLine; i <= to.iLine && i < tb.LinesCount; i++)
            {
                int count = tb[i].Count;
                int first = i == from.iLine ? Math.Min(from.iChar, count) : 0;
                int last = i == to.iLine ? Math.Min(to.iChar, count) : count;
                yield return new Range(tb, new Place(first, i), new Place(Math.Max(first, last), i));
            }
        }
    }

    public class FastColoredTextBox : UserControl
    {
        private readonly List<Line> lines = new List<Line> { new Line() };
        private readonly List<TextStyle> styles = new List<TextStyle>();
        private readonly Dictionary<FontStyle, Font> fonts = new Dictionary<FontStyle, Font>();
        private readonly Timer delay = new Timer();
        // The control's own scroll bar, so that the text width is the same wherever Windows Forms runs.
        private readonly VScrollBar scrollBar = new VScrollBar { Dock = DockStyle.Right };
        private int updating;
        private int changedFrom = -1;
        private int changedTo;
        private float charWidth;

        public FastColoredTextBox()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = Color.White;
            Font = new Font(FontFamily.GenericMonospace, 9.75f);
            Selection = new Range(this, new Place(0, 0), new Place(0, 0));
            delay.Tick += (sender, e) => RaiseTextChangedDelayed();
            scrollBar.ValueChanged += (sender, e) => Invalidate();
            Controls.Add(scrollBar);
        }

        /// <summary>
        /// Raised once the text has stayed unchanged for DelayedTextChangedInterval ms; ChangedRange holds the whole
        /// lines changed since the last time.
        /// </summary>
        public event EventHandler<TextChangedEventArgs> TextChangedDelayed;

        public Range Selection { get; private set; }
        public bool WordWrap { get; set; }
        /// <summary>
        /// Stored but never read: this stub always breaks lines at any character at the control's
        /// width. The real control follows the mode, for example breaking at word boundaries for
        /// WordWrapControlWidth.
        /// </summary>
        public WordWrapMode WordWrapMode { get; set; }
        public Padding Paddings { get; set; }
        public int LineInterval { get; set; }
        public int DelayedTextChangedInterval { get; set; } = 100;
        public Color CurrentLineColor { get; set; } = Color.Transparent;
        public Color SelectionColor { get; set; } = Color.FromArgb(60, 0, 0, 255);
        public Color DisabledColor { get; set; } = Color.FromArgb(100, 180, 180, 180);
        public Brush BackBrush { get; set; }

        /// <summary>
        /// With several styles on one character, true draws them all in the order they were first used (the last on
        /// top); false draws only the last.
        /// </summary>
        public bool AllowSeveralTextStyleDrawing { get; set; }

        public Line this[int iLine]
        {
            get { return lines[iLine]; }
        }

        public int LinesCount
        {
            get { return lines.Count; }
        }

        public override string Text
        {
            get
            {
                string[] all = new string[lines.Count];
                for (int i = 0; i < lines.Count; i++)
                    all[i] = lines[i].text.ToString();
                return string.Join(Environment.NewLine, all);
            }
        }

        public Range Range
        {
            get { return new Range(this, new Place(0, 0), new Place(lines[lines.Count - 1].Count, lines.Count - 1)); }
        }

        public Range VisibleRange
        {
            get
            {
                int last = PlaceAt(new Point(0, ClientSize.Height - 1)).iLine;
                return new Range(this, new Place(0, PlaceAt(Point.Empty).iLine), new Place(lines[last].Count, last));
            }
        }

        public Range GetLine(int iLine)
        {
            return new Range(this, new Place(0, iLine), new Place(lines[iLine].Count, iLine));
        }

        public string GetLineText(int iLine)
        {
            return lines[iLine].text.ToString();
        }

        /// <summary>
        /// Puts the text in place of the selection and leaves the caret after it.
        /// </summary>
        public void InsertText(string text)
        {
            Place from = Selection.From, to = Selection.To;
            Line line = lines[from.iLine], last = lines[to.iLine];
            string tail = last.text.ToString(to.iChar, last.Count - to.iChar);
            List<int> tailStyles = last.styles.GetRange(to.iChar, last.Count - to.iChar);
            line.text.Length = from.iChar;
            line.styles.RemoveRange(from.iChar, line.styles.Count - from.iChar);
            lines.RemoveRange(from.iLine + 1, to.iLine - from.iLine);
            string[] parts = text.Split(new[] { "\r\n", "\n", "\r" }, StringSplitOptions.None);
            for (int i = 0; i < parts.Length; i++)
            {
                if (i > 0)
                    lines.Insert(from.iLine + i, line = new Line());
                line.text.Append(parts[i]);
                line.styles.AddRange(new int[parts[i].Length]);
            }
            Place caret = new Place(line.Count, from.iLine + parts.Length - 1);
            line.text.Append(tail);
            line.styles.AddRange(tailStyles);
            Selection.Start = caret;
            TextChangedAt(from.iLine, caret.iLine);
        }

        public void Clear()
        {
            lines.Clear();
            lines.Add(new Line());
            changedFrom = -1;
            Selection.Start = new Place(0, 0);
            TextChangedAt(0, 0);
        }

        public void GoEnd()
        {
            Selection.Start = Range.End;
            DoCaretVisible();
        }

        /// <summary>
        /// Scrolls so that the caret (Selection.Start) is in view.
        /// </summary>
        public void DoCaretVisible()
        {
            int top = RowsBefore(Selection.Start) * LineHeight + Paddings.Top;
            if (top < scrollBar.Value)
                ScrollTo(top);
            else if (top + LineHeight > scrollBar.Value + ClientSize.Height)
                ScrollTo(top + LineHeight - ClientSize.Height);
            Invalidate();
        }

        /// <summary>
        /// Holds back painting and TextChangedDelayed until the matching EndUpdate.
        /// </summary>
        public void BeginUpdate()
        {
            updating++;
        }

        public void EndUpdate()
        {
            if (--updating > 0)
                return;
            updating = 0;
            Invalidate();
            if (changedFrom >= 0)
                RestartDelay();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                delay.Dispose();
            base.Dispose(disposing);
        }

        internal int StyleBit(TextStyle style)
        {
            int index = styles.IndexOf(style);
            if (index < 0)
            {
                // This stub holds up to 32 styles. The real control holds at most 16, one per bit
                // of its ushort style index, and throws once a seventeenth is used.
                if (styles.Count == 32)
                    throw new InvalidOperationException("A FastColoredTextBox holds at most 32 styles.");
                styles.Add(style);
                index = styles.Count - 1;
            }
            return 1 << index;
        }

        internal void Restyled()
        {
            if (updating == 0)
                Invalidate();
        }

        internal void SelectionMoved(Range range)
        {
            if (range == Selection)
                Restyled();
        }

        private int LineHeight
        {
            get { return Font.Height + LineInterval; }
        }

        private int Columns
        {
            get { return WordWrap ? Math.Max(1, (int)((ClientSize.Width - scrollBar.Width - Paddings.Horizontal) / charWidth)) : int.MaxValue; }
        }

        private int Rows(Line line, int columns)
        {
            return WordWrap ? Math.Max(1, (line.Count + columns - 1) / columns) : 1;
        }

        private int RowsBefore(Place place)
        {
            int columns = Columns, rows = 0;
            for (int i = 0; i < place.iLine; i++)
                rows += Rows(lines[i], columns);
            return rows + (WordWrap ? Math.Min(place.iChar / columns, Rows(lines[place.iLine], columns) - 1) : 0);
        }

        private Place PlaceAt(Point point)
        {
            int columns = Columns, row = Math.Max(0, (point.Y + scrollBar.Value - Paddings.Top) / LineHeight);
            int column = Math.Max(0, (int)Math.Round((point.X - Paddings.Left) / charWidth));
            for (int i = 0; ; i++)
            {
                int rows = Rows(lines[i], columns);
                if (row < rows || i == lines.Count - 1)
                    return new Place(Math.Min(lines[i].Count, Math.Min(row, rows - 1) * columns + Math.Min(column, columns)), i);
                row -= rows;
            }
        }

        private void TextChangedAt(int fromLine, int toLine)
        {
            changedFrom = changedFrom < 0 ? fromLine : Math.Min(changedFrom, fromLine);
            changedTo = Math.Max(changedTo, toLine);
            Relayout();
            if (updating == 0)
            {
                Invalidate();
                RestartDelay();
            }
        }

        private void RestartDelay()
        {
            delay.Stop();
            delay.Interval = Math.Max(1, DelayedTextChangedInterval);
            delay.Start();
        }

        private void RaiseTextChangedDelayed()
        {
            delay.Stop();
            if (changedFrom < 0)
                return;
            int to = Math.Min(changedTo, lines.Count - 1), from = Math.Min(changedFrom, to);
            changedFrom = -1;
            changedTo = 0;
            if (TextChangedDelayed != null)
                TextChangedDelayed(this, new TextChangedEventArgs(new Range(this, new Place(0, from), new Place(lines[to].Count, to))));
            Invalidate();
        }

        private void Relayout()
        {
            int columns = Columns, rows = 0;
            foreach (Line line in lines)
                rows += Rows(line, columns);
            scrollBar.LargeChange = Math.Max(1, ClientSize.Height);
            scrollBar.SmallChange = LineHeight;
            scrollBar.Maximum = Math.Max(0, rows * LineHeight + Paddings.Vertical - 1);
            ScrollTo(scrollBar.Value);
        }

        private void ScrollTo(int top)
        {
            scrollBar.Value = Math.Max(0, Math.Min(top, scrollBar.Maximum - scrollBar.LargeChange + 1));
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            fonts.Clear();
            using (Bitmap bitmap = new Bitmap(1, 1))
            using (Graphics g = Graphics.FromImage(bitmap))
                charWidth = Math.Max(1f, g.MeasureString(new string('M', 20), Font, PointF.Empty, StringFormat.GenericTypographic).Width / 20);
            Relayout();
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            Relayout();
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            ScrollTo(scrollBar.Value - e.Delta / 40 * LineHeight);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            if (e.Button == MouseButtons.Left)
                Selection.Start = PlaceAt(e.Location);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (e.Button == MouseButtons.Left)
                Selection.End = PlaceAt(e.Location);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            if (BackBrush != null)
                g.FillRectangle(BackBrush, ClientRectangle);
            int columns = Columns, height = LineHeight, y = Paddings.Top - scrollBar.Value;
            float left = Paddings.Left;
            Place from = Selection.From, to = Selection.To;
            using (SolidBrush selection = new SolidBrush(SelectionColor))
            using (SolidBrush plain = new SolidBrush(ForeColor))
            {
                for (int i = 0; i < lines.Count && y < ClientSize.Height; i++)
                {
                    Line line = lines[i];
                    int rows = Rows(line, columns);
                    if (y + rows * height > 0)
                    {
                        if (line.BackgroundBrush != null)
                            g.FillRectangle(line.BackgroundBrush, 0, y, ClientSize.Width, rows * height);
                        // Runs of characters with the same styles, each within one row.
                        for (int c = 0, n; c < line.Count; c += n)
                        {
                            for (n = 1; c + n < line.Count && line.styles[c + n] == line.styles[c] && (c + n) % columns != 0; n++)
                            {
                            }
                            DrawRun(g, plain, line.text.ToString(c, n), line.styles[c], left + (c % columns) * charWidth, y + c / columns * height);
                        }
                        if (i >= from.iLine && i <= to.iLine)
                            for (int c = i == from.iLine ? from.iChar : 0; c < (i == to.iLine ? to.iChar : line.Count); c++)
                                g.FillRectangle(selection, left + (c % columns) * charWidth, y + c / columns * height, charWidth, height);
                        if (i == Selection.Start.iLine)
                        {
                            if (CurrentLineColor.A > 0)
                                using (Pen pen = new Pen(CurrentLineColor))
                                    g.DrawRectangle(pen, 0, y, ClientSize.Width - 1, rows * height - 1);
                            int caret = Selection.Start.iChar, row = Math.Min(caret / columns, rows - 1);
                            float x = left + (caret - row * columns) * charWidth;
                            if (Focused)
                                g.DrawLine(Pens.Black, x, y + row * height, x, y + (row + 1) * height - 1);
                        }
                    }
                    y += rows * height;
                }
            }
            if (!Enabled)
                using (SolidBrush disabled = new SolidBrush(DisabledColor))
                    g.FillRectangle(disabled, ClientRectangle);
        }

        private void DrawRun(Graphics g, Brush plain, string text, int mask, float x, int y)
        {
            TextStyle last = null;
            for (int i = 0; i < styles.Count; i++)
            {
                if ((mask & (1 << i)) == 0)
                    continue;
                if (AllowSeveralTextStyleDrawing)
                    DrawStyled(g, styles[i], text, x, y);
                last = styles[i];
            }
            if (last == null)
                g.DrawString(text, Font, plain, x, y, StringFormat.GenericTypographic);
            else if (!AllowSeveralTextStyleDrawing)
                DrawStyled(g, last, text, x, y);
        }

        private void DrawStyled(Graphics g, TextStyle style, string text, float x, int y)
        {
            if (style.back != null)
                g.FillRectangle(style.back, x, y, text.Length * charWidth, LineHeight);
            Font font;
            if (!fonts.TryGetValue(style.fontStyle, out font))
                fonts[style.fontStyle] = font = new Font(Font, style.fontStyle);
            g.DrawString(text, font, style.fore ?? Brushes.Black, x, y, StringFormat.GenericTypographic);
        }
    }
}
