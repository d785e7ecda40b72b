// Stand-in for the Small Basic library (Microsoft.SmallBasic.Library), which no package registry
// serves. It holds only what the cipher machine program calls: values that are text, numbers or
// arrays, the array and math helpers, and a text window over the console.
using System;
using System.Collections.Generic;
using System.Globalization;

namespace Microsoft.SmallBasic.Library {

    /// <summary>
    /// A text, a number (a text that reads as one) or an array. Arrays are values: SetArrayValue
    /// gives a changed copy and leaves the array it was given as it was.
    /// </summary>
    public struct Primitive {
        private readonly string text;
        private readonly Dictionary<string, Primitive> items;

        private Primitive(string text, Dictionary<string, Primitive> items) {
            this.text = text;
            this.items = items;
        }

        public static implicit operator Primitive(int value) => FromNumber(value);

        public static implicit operator Primitive(string value) => new Primitive(value, null);

        internal static Primitive FromNumber(decimal value) =>
            new Primitive(value.ToString(CultureInfo.InvariantCulture), null);

        private bool IsNumber(out decimal value) =>
            decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out value);

        /// <summary>The value as a number: an empty value, or any text that is no number, counts as 0.</summary>
        internal decimal Number => IsNumber(out decimal value) ? value : 0;

        public static Primitive operator +(Primitive left, Primitive right) => FromNumber(left.Number + right.Number);

        public static Primitive operator -(Primitive left, Primitive right) => FromNumber(left.Number - right.Number);

        /// <summary>
        /// Compares as numbers when both sides are numbers, else as exact text, so "a" does not
        /// match "A".
        /// </summary>
        private static int Compare(Primitive left, Primitive right) =>
            left.IsNumber(out decimal a) && right.IsNumber(out decimal b)
                ? a.CompareTo(b)
                : string.CompareOrdinal(left.ToString(), right.ToString());

        public static bool operator ==(Primitive left, Primitive right) => Compare(left, right) == 0;

        public static bool operator !=(Primitive left, Primitive right) => Compare(left, right) != 0;

        public static bool operator <=(Primitive left, Primitive right) => Compare(left, right) <= 0;

        public static bool operator >=(Primitive left, Primitive right) => Compare(left, right) >= 0;

        public static bool operator <(Primitive left, Primitive right) => Compare(left, right) < 0;

        public static bool operator >(Primitive left, Primitive right) => Compare(left, right) > 0;

        public override bool Equals(object obj) => obj is Primitive other && this == other;

        public override int GetHashCode() => ToString().GetHashCode();

        public override string ToString() => text ?? "";

        internal int ItemCount => items?.Count ?? 0;

        public static Primitive SetArrayValue(Primitive value, Primitive array, Primitive index) {
            var changed = array.items == null
                ? new Dictionary<string, Primitive>()
                : new Dictionary<string, Primitive>(array.items);
            changed[index.ToString()] = value;
            return new Primitive(null, changed);
        }

        /// <summary>The value stored under index, or an empty value when there is none.</summary>
        public static Primitive GetArrayValue(Primitive array, Primitive index) =>
            array.items != null && array.items.TryGetValue(index.ToString(), out Primitive value) ? value : "";
    }

    public static class Array {
        public static Primitive GetItemCount(Primitive array) => array.ItemCount;
    }

    public static class Math {
        /// <summary>The remainder of dividend divided by divisor: 29 and 26 give 3.</summary>
        public static Primitive Remainder(Primitive dividend, Primitive divisor) =>
            Primitive.FromNumber(dividend.Number % divisor.Number);
    }

    /// <summary>The text window, over the console.</summary>
    public static class TextWindow {
        /// <summary>A typed line, or an empty text when the input has ended.</summary>
        public static Primitive Read() => Console.ReadLine() ?? "";

        /// <summary>The number on a typed line; anything else counts as 0.</summary>
        public static Primitive ReadNumber() => Primitive.FromNumber(Read().Number);

        public static void Write(Primitive data) => Console.Write(data.ToString());

        public static void WriteLine(Primitive data) => Console.WriteLine(data.ToString());

        /// <summary>Waits for a key, but only when someone types at the console.</summary>
        public static void PauseIfVisible() {
            if (!Console.IsInputRedirected) {
                Console.ReadKey(true);
            }
        }
    }
}

namespace Microsoft.SmallBasic.Library.Internal {

    /// <summary>Marks the start and the end of a program; the console needs nothing more.</summary>
    public static class SmallBasicApplication {
        public static void BeginProgram() {
        }

        public static void EndProgram() {
            Console.Out.Flush();
        }
    }
}
