// Stand-in: DevExpress.Data.Mask date-time mask machinery (only what the project subclasses and calls).
// A date-time mask is split into elements; text is read element by element (numbers between the literals),
// each number checked by the element's editor range and applied with ApplyElement; display text joins Format of each element.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace DevExpress.Data.Mask
{
    public enum DateTimePart { Date = 1, Time = 2, Both = 3 }

    public abstract class MaskManager
    {
        public abstract string DisplayText { get; }
        public abstract object GetCurrentEditValue();
        public abstract void SetInitialEditText(string initialEditText);
        public abstract void SetInitialEditValue(object initialEditValue);
    }

    /// <summary>Editing state of one element: the number and its accepted range.</summary>
    public class DateTimeElementEditor
    {
        public virtual bool Accepts(int value) { return true; }
    }
    public class DateTimeNumericRangeElementEditor : DateTimeElementEditor
    {
        public DateTimeNumericRangeElementEditor(int initialValue, int minValue, int maxValue, int minDigits, int maxDigits)
        { InitialValue = initialValue; MinValue = minValue; MaxValue = maxValue; MinDigits = minDigits; MaxDigits = maxDigits; }
        public int InitialValue { get; }
        public int MinValue { get; }
        public int MaxValue { get; }
        public int MinDigits { get; }
        public int MaxDigits { get; }
        public override bool Accepts(int value) { return value >= MinValue && value <= MaxValue; }
    }

    public abstract class DateTimeMaskFormatElement
    {
        protected DateTimeMaskFormatElement(string mask, DateTimeFormatInfo dateTimeFormatInfo) { Mask = mask; DateTimeFormatInfo = dateTimeFormatInfo; }
        public string Mask { get; }
        public DateTimeFormatInfo DateTimeFormatInfo { get; }
        public virtual bool Editable { get { return false; } }
        public abstract string Format(DateTime formattedDateTime);
    }
    public class DateTimeMaskFormatElementLiteral : DateTimeMaskFormatElement
    {
        public DateTimeMaskFormatElementLiteral(string literal, DateTimeFormatInfo info) : base(literal, info) { }
        public override string Format(DateTime formattedDateTime) { return Mask; }
    }
    public abstract class DateTimeMaskFormatElementEditable : DateTimeMaskFormatElement
    {
        protected DateTimeMaskFormatElementEditable(string mask, DateTimeFormatInfo info, DateTimePart part) : base(mask, info) { DateParts = part; }
        public DateTimePart DateParts { get; }
        public override bool Editable { get { return true; } }
        public abstract DateTimeElementEditor CreateElementEditor(DateTime editedDateTime);
        public abstract DateTime ApplyElement(int result, DateTime editedDateTime);
    }

    /// <summary>A numeric element (day, hour, minute, second, month, year) named by its mask letters.</summary>
    public class DateTimeNumericRangeFormatElementEditable : DateTimeMaskFormatElementEditable
    {
        public DateTimeNumericRangeFormatElementEditable(string mask, DateTimeFormatInfo dateTimeFormatInfo, DateTimePart dateTimePart) : base(mask, dateTimeFormatInfo, dateTimePart) { }
        private char Letter { get { return string.IsNullOrEmpty(Mask) ? 'H' : Mask[0]; } }
        public override string Format(DateTime formattedDateTime)
        {
            return formattedDateTime.ToString(Mask.Length == 1 ? "%" + Mask : Mask, DateTimeFormatInfo);
        }
        public override DateTimeElementEditor CreateElementEditor(DateTime editedDateTime)
        {
            int digits = Math.Max(1, Mask.Length);
            switch (Letter)
            {
                case 'd': return new DateTimeNumericRangeElementEditor(editedDateTime.Day, 1, DateTime.DaysInMonth(editedDateTime.Year, editedDateTime.Month), 1, 2);
                case 'M': return new DateTimeNumericRangeElementEditor(editedDateTime.Month, 1, 12, 1, 2);
                case 'y': return new DateTimeNumericRangeElementEditor(editedDateTime.Year, 1, 9999, 1, 4);
                case 'h': return new DateTimeNumericRangeElementEditor(editedDateTime.Hour % 12 == 0 ? 12 : editedDateTime.Hour % 12, 1, 12, 1, 2);
                case 'm': return new DateTimeNumericRangeElementEditor(editedDateTime.Minute, 0, 59, 1, 2);
                case 's': return new DateTimeNumericRangeElementEditor(editedDateTime.Second, 0, 59, 1, 2);
                default: return new DateTimeNumericRangeElementEditor(editedDateTime.Hour, 0, 23, 1, 2);
            }
        }
        public override DateTime ApplyElement(int result, DateTime d)
        {
            switch (Letter)
            {
                case 'd': return new DateTime(d.Year, d.Month, Math.Min(result, DateTime.DaysInMonth(d.Year, d.Month)), d.Hour, d.Minute, d.Second);
                case 'M': return new DateTime(d.Year, result, Math.Min(d.Day, DateTime.DaysInMonth(d.Year, result)), d.Hour, d.Minute, d.Second);
                case 'y': return new DateTime(result, d.Month, Math.Min(d.Day, DateTime.DaysInMonth(result, d.Month)), d.Hour, d.Minute, d.Second);
                // The AM/PM designator is never read, so the current value's half of the day is
                // kept. With a current hour of 9 and a result of 3, the hour becomes 0 + 3 = 3.
                // With a current hour of 15 and a result of 12, it becomes 12 + 12 % 12 = 12.
                case 'h': return d.Date.AddHours((d.Hour >= 12 ? 12 : 0) + result % 12).AddMinutes(d.Minute).AddSeconds(d.Second);
                case 'm': return d.Date.AddHours(d.Hour).AddMinutes(result).AddSeconds(d.Second);
                case 's': return d.Date.AddHours(d.Hour).AddMinutes(d.Minute).AddSeconds(result);
                default: return d.Date.AddHours(result).AddMinutes(d.Minute).AddSeconds(d.Second);
            }
        }
    }
    public class DateTimeMaskFormatElement_d : DateTimeNumericRangeFormatElementEditable { public DateTimeMaskFormatElement_d(string mask, DateTimeFormatInfo info) : base(mask, info, DateTimePart.Date) { } }
    public class DateTimeMaskFormatElement_H24 : DateTimeNumericRangeFormatElementEditable { public DateTimeMaskFormatElement_H24(string mask, DateTimeFormatInfo info) : base(mask, info, DateTimePart.Time) { } }
    public class DateTimeMaskFormatElement_h12 : DateTimeNumericRangeFormatElementEditable { public DateTimeMaskFormatElement_h12(string mask, DateTimeFormatInfo info) : base(mask, info, DateTimePart.Time) { } }

    /// <summary>A date-time mask split into its elements (innerList), literal and editable.</summary>
    public class DateTimeMaskFormatInfo
    {
        protected List<DateTimeMaskFormatElement> innerList = new List<DateTimeMaskFormatElement>();
        public DateTimeMaskFormatInfo(string mask, DateTimeFormatInfo dateTimeFormatInfo)
        {
            string pattern = Expand(mask ?? "", dateTimeFormatInfo);
            int i = 0;
            var literal = new StringBuilder();
            while (i < pattern.Length)
            {
                char c = pattern[i];
                if (c == '\\' && i + 1 < pattern.Length) { literal.Append(pattern[i + 1]); i += 2; continue; }
                if (c == '\'' || c == '"') { int end = pattern.IndexOf(c, i + 1); if (end < 0) end = pattern.Length; literal.Append(pattern.Substring(i + 1, end - i - 1)); i = end + 1; continue; }
                if ("dMyHhms".IndexOf(c) >= 0)
                {
                    int j = i; while (j < pattern.Length && pattern[j] == c) j++;
                    string run = pattern.Substring(i, j - i);
                    if (literal.Length > 0) { innerList.Add(new DateTimeMaskFormatElementLiteral(literal.ToString(), dateTimeFormatInfo)); literal.Clear(); }
                    innerList.Add(Create(run, dateTimeFormatInfo));
                    i = j; continue;
                }
                // The AM/PM designator, fractions of a second and time-zone offsets add nothing to
                // the literal, so this stub neither shows nor reads them, whereas DevExpress
                // date-time masks show and edit the AM/PM designator. With "h:mm tt", the text
                // "3:15 PM" is read only as 3 and 15.
                if (c == 't' || c == 'f' || c == 'z') { int j = i; while (j < pattern.Length && pattern[j] == c) j++; literal.Append(""); i = j; continue; }
                literal.Append(c == ':' ? dateTimeFormatInfo.TimeSeparator : c == '/' ? dateTimeFormatInfo.DateSeparator : c.ToString());
                i++;
            }
            if (literal.Length > 0) innerList.Add(new DateTimeMaskFormatElementLiteral(literal.ToString(), dateTimeFormatInfo));
        }
        private static string Expand(string mask, DateTimeFormatInfo info)
        {
            switch (mask)
            {
                case "t": return info.ShortTimePattern;
                case "T": case "": return info.LongTimePattern;
                case "d": return info.ShortDatePattern;
                case "D": return info.LongDatePattern;
                case "g": return info.ShortDatePattern + " " + info.ShortTimePattern;
                case "G": return info.ShortDatePattern + " " + info.LongTimePattern;
                default: return mask;
            }
        }
        private static DateTimeMaskFormatElement Create(string run, DateTimeFormatInfo info)
        {
            switch (run[0])
            {
                // Day-name runs ("ddd", "dddd") become empty literals, so the weekday name is
                // neither shown nor read in this stub, while DevExpress masks display it.
                case 'd': return run.Length <= 2 ? new DateTimeMaskFormatElement_d(run, info) : (DateTimeMaskFormatElement)new DateTimeMaskFormatElementLiteral("", info);
                case 'H': return new DateTimeMaskFormatElement_H24(run, info);
                case 'h': return new DateTimeMaskFormatElement_h12(run, info);
                // Every run of M or y, "MMM" and "MMMM" included, becomes a numeric element here.
                // Format shows the month name, but Parse skips letters and takes the next number
                // as the month. DevExpress masks accept month names in these elements.
                case 'M': case 'y': return new DateTimeNumericRangeFormatElementEditable(run, info, DateTimePart.Date);
                default: return new DateTimeNumericRangeFormatElementEditable(run, info, DateTimePart.Time);
            }
        }
        public int Count { get { return innerList.Count; } }
        public DateTimeMaskFormatElement this[int index] { get { return innerList[index]; } }
        public string Format(DateTime value)
        {
            var sb = new StringBuilder();
            foreach (var e in innerList) sb.Append(e.Format(value));
            return sb.ToString();
        }
        /// <summary>Reads the numbers of the text in element order, checks them and applies them to start; null when the text does not fit.</summary>
        public DateTime? Parse(string text, DateTime start)
        {
            int pos = 0;
            DateTime result = start;
            foreach (var e in innerList)
            {
                var editable = e as DateTimeMaskFormatElementEditable;
                if (editable == null)
                {
                    string lit = e.Mask.Trim();
                    while (pos < text.Length && char.IsWhiteSpace(text[pos])) pos++;
                    if (lit.Length > 0 && text.IndexOf(lit, pos, StringComparison.Ordinal) == pos) pos += lit.Length;
                    continue;
                }
                while (pos < text.Length && !char.IsDigit(text[pos])) pos++;
                int startPos = pos;
                while (pos < text.Length && char.IsDigit(text[pos])) pos++;
                if (pos == startPos) return null;
                int value;
                if (!int.TryParse(text.Substring(startPos, pos - startPos), NumberStyles.None, CultureInfo.InvariantCulture, out value)) return null;
                if (!editable.CreateElementEditor(result).Accepts(value)) return null;
                try { result = editable.ApplyElement(value, result); } catch (ArgumentOutOfRangeException) { return null; }
            }
            return result;
        }
    }

    /// <summary>Mask manager of date-time masks: holds the edited value, reads text and formats it.</summary>
    public class DateTimeMaskManagerCore : MaskManager
    {
        protected DateTimeMaskFormatInfo fFormatInfo;
        protected DateTimeFormatInfo fInitialDateTimeFormatInfo;
        private DateTime? current;
        public DateTimeMaskManagerCore(string mask, bool isOperatorMask, CultureInfo culture, bool allowNull)
        {
            fInitialDateTimeFormatInfo = (culture ?? CultureInfo.CurrentCulture).DateTimeFormat;
            fFormatInfo = new DateTimeMaskFormatInfo(mask, fInitialDateTimeFormatInfo);
            AllowNull = allowNull;
        }
        public bool AllowNull { get; }
        public DateTimeMaskFormatInfo FormatInfo { get { return fFormatInfo; } }
        public override string DisplayText { get { return current.HasValue ? fFormatInfo.Format(current.Value) : ""; } }
        public override object GetCurrentEditValue() { return current; }
        public void SetInitialEditValue(DateTime? value) { current = value; }
        public override void SetInitialEditValue(object initialEditValue)
        {
            if (initialEditValue is DateTime d) current = d;
            else if (initialEditValue is TimeSpan t) current = new DateTime(Math.Max(0, t.Ticks));
            else current = AllowNull ? (DateTime?)null : DateTime.MinValue;
        }
        public override void SetInitialEditText(string initialEditText)
        {
            KillCurrentElementEditor();
            if (string.IsNullOrEmpty(initialEditText)) { current = AllowNull ? (DateTime?)null : DateTime.MinValue; return; }
            var parsed = fFormatInfo.Parse(initialEditText, current ?? DateTime.Today);
            if (parsed.HasValue) current = parsed;
        }
        protected void KillCurrentElementEditor() { }
    }
}
