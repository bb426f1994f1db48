/*
 * Provides a hand-written cursor parser shared by the augmentation actions. Each derived
 * constructor passes the whole line and a start index just past its keyword, then calls these
 * helpers in grammar order, and each helper advances the shared _index. Names, values and literal
 * tokens are read left to right, skipping whitespace before each. Any mismatch throws
 * ParseException with the line and the 1-based position of the offending character.
 * FailIfLeftovers is meant as the final call, so trailing text is rejected.
 */
using System.Text;

namespace Import.Augmentation
{
    class ActionBase
    {
        /// <summary>
        /// The full source line, only read through _index and never modified.
        /// </summary>
        protected string _line;
        /// <summary>
        /// 0-based cursor into _line; every helper starts reading here and leaves it just after
        /// what it consumed.
        /// </summary>
        protected int _index;

        public ActionBase(string line, int index)
        {
            _line = line;
            _index = index;
        }

        protected void SkipWhiteSpaces()
        {
            while (_index < _line.Length)
            {
                var ch = _line[_index];
                if (!char.IsWhiteSpace(ch)) return;
                _index++;
            }
        }

        /// <summary>
        /// Reads a run of letters and digits, stopping without consuming at whitespace, ',' or '=',
        /// so "a=&gt;b" yields "a" and leaves the cursor on '='. Any other character, or an empty
        /// name, throws.
        /// </summary>
        protected string NextFieldName()
        {
            var name = new StringBuilder();

            SkipWhiteSpaces();
            while (_index < _line.Length)
            {
                var ch = _line[_index];
                if (char.IsLetterOrDigit(ch)) name.Append(ch);
                else
                {
                    if (char.IsWhiteSpace(ch) || ch == ',' || ch == '=') break;
                    else throw new ParseException($"Invalid syntax in ({_line}), position ({_index + 1})");
                }
                _index++;
            }
            if (name.Length == 0) throw new ParseException($"Invalid syntax in ({_line}), position ({_index + 1})");

            return name.ToString();
        }

        /// <summary>
        /// Peeks without moving the cursor, ignoring leading whitespace.
        /// </summary>
        protected bool IsNext(string value)
        {
            if (_line.Substring(_index, _line.Length - _index).TrimStart().StartsWith(value)) return true;
            else return false;
        }

        /// <summary>
        /// Reads either an unquoted run of digits or a double-quoted string and returns the text
        /// without quotes; e.g. "a, b" yields a, b, and 42, yields 42 with the cursor left on the
        /// comma.
        /// </summary>
        protected string NextValue()
        {
            var value = new StringBuilder();

            SkipWhiteSpaces();
            var insideQuotes = false;
            // Unquoted values accept digits only, so a sign, decimal point or letter throws.
            while (_index < _line.Length)
            {
                var ch = _line[_index];

                // Outside quotes, whitespace and commas end the value; inside quotes they are
                // kept.
                if (char.IsWhiteSpace(ch) || ch == ',')
                {
                    if (!insideQuotes) break;
                    else value.Append(ch);
                }
                else if (ch == '"')
                {
                    if (!insideQuotes)
                    {
                        insideQuotes = true;
                        _index++;
                        continue;
                    }
                    else
                    {
                        insideQuotes = false;
                        _index++;
                        // The closing quote ends the value at once, so the next token may follow
                        // with no space.
                        break;
                    }
                }

                else if (ch == '\\')
                {
                    // The only valid escape is a backslash followed by a double quote inside
                    // quotes; any other backslash throws.
                    if (insideQuotes && _index + 1 < _line.Length)
                    {
                        ch = _line[++_index];
                        if (ch == '"')
                        {
                            value.Append(ch);
                            _index++;
                            continue;
                        }
                    }
                    throw new ParseException($"Invalid syntax in ({_line}), position ({_index + 1})");
                }
                else if (char.IsDigit(ch) && !insideQuotes) value.Append(ch);
                else if (insideQuotes) value.Append(ch);
                else throw new ParseException($"Invalid syntax in ({_line}), position ({_index + 1})");
                _index++;
            }
            // An empty result, including an empty quoted string, or an unterminated quote is
            // rejected.
            if (value.Length == 0 || insideQuotes) throw new ParseException($"Invalid syntax in ({_line}), position ({_index + 1})");

            return value.ToString();
        }

        /// <summary>
        /// Consumes an exact literal after optional whitespace, or throws.
        /// </summary>
        protected void Skip(string value)
        {
            SkipWhiteSpaces();
            if (_line.Substring(_index, _line.Length - _index).StartsWith(value))
                _index += value.Length;
            else
                throw new ParseException($"Invalid syntax in ({_line}), position ({_index + 1})");
        }

        /// <summary>
        /// True when non-whitespace text remains; does not move the cursor.
        /// </summary>
        protected bool IsAnythingLeft()
        {
            if (_line.Substring(_index, _line.Length - _index).TrimEnd().Length > 0) return true;

            return false;
        }

        protected void FailIfLeftovers()
        {
            SkipWhiteSpaces();
            if (_index != _line.Length)
                throw new ParseException($"Invalid syntax in ({_line}), position ({_index + 1})");
        }
    }
}
