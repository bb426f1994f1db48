/*
 * Signals a malformed augmentation line; the message carries the line and a 1-based position.
 */
using System;

namespace Import.Augmentation
{
    class ParseException : Exception
    {
        public ParseException(string message) : base(message)
        {
        }
    }
}
