/*
 * Converts between byte arrays and strings using a chosen encodingOptions value, which covers
 * character encodings as well as Base64 and hexadecimal text. GetString and GetBytes switch on the
 * enum and call matching protected To/From helpers. The text helpers share one static encoder per
 * encoding, and getEncoding returns those same instances. Options without a case of their own fall
 * to UTF-8 for conversion and to UTF-16 in getEncoding.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Text;

namespace ZalvaBex.EncryptionLibrary
{
    public class EncodingUtility
    {
        /// <summary>
        /// Base64String and Hex are text forms of raw bytes rather than character encodings, so
        /// getEncoding has no Encoding of its own for them.
        /// </summary>
        public enum encodingOptions
        {
            ASCII,
            UTF7,
            UTF8,
            UTF32,
            Unicode,
            Base64String,
            Hex
        };

        /// <summary>
        /// Each encoder is created once for the type and reused by every call; UnicodeEncoding with
        /// its default constructor is UTF-16 little-endian.
        /// </summary>
        private static System.Text.ASCIIEncoding ascii = new System.Text.ASCIIEncoding();
        private static System.Text.UTF8Encoding utf8 = new System.Text.UTF8Encoding();
        private static System.Text.UTF7Encoding utf7 = new System.Text.UTF7Encoding();
        private static System.Text.UTF32Encoding utf32 = new System.Text.UTF32Encoding();
        private static System.Text.UnicodeEncoding unicode = new System.Text.UnicodeEncoding();

        /// <summary>
        /// UTF8 has no case here and is handled by the default branch, as is any out-of-range value
        /// cast from an integer.
        /// </summary>
        public static string GetString(byte[] data, encodingOptions eo)
        {
            switch (eo)
            {
                case encodingOptions.ASCII:
                    return ToASCII(data);
                case encodingOptions.Unicode:
                    return ToUnicode(data);
                case encodingOptions.Base64String:
                    return ToBase64String(data);
                case encodingOptions.UTF7:
                    return ToUTF7(data);
                case encodingOptions.UTF32:
                    return ToUTF32(data);
                case encodingOptions.Hex:
                    return ToHex(data);
                default:
                    return ToUTF8(data);
            }
        }

        /// <summary>
        /// The option must match the one that produced the string; for Base64String and Hex,
        /// malformed input throws a FormatException from the decoders instead of being replaced.
        /// </summary>
        public static byte[] GetBytes(string message, encodingOptions eo)
        {

            switch (eo)
            {
                case encodingOptions.ASCII:
                    return FromASCII(message);
                case encodingOptions.Unicode:
                    return FromUnicode(message);
                case encodingOptions.Base64String:
                    return FromBase64String(message);
                case encodingOptions.UTF7:
                    return FromUTF7(message);
                case encodingOptions.UTF32:
                    return FromUTF32(message);
                case encodingOptions.Hex:
                    return FromHex(message);
                default:
                    return FromUTF8(message);
            }
        }



        protected static string ToBase64String(byte[] data)
        {
            return System.Convert.ToBase64String(data);
        }
        protected static string ToUnicode(byte[] data)
        {
            return unicode.GetString(data);
        }
        protected static string ToASCII(byte[] data)
        {
            return ascii.GetString(data);
        }
        protected static string ToUTF7(byte[] data)
        {
            return utf7.GetString(data);
        }
        protected static string ToUTF8(byte[] data)
        {
            return utf8.GetString(data);
        }
        protected static string ToUTF32(byte[] data)
        {
            return utf32.GetString(data);
        }
        /// <summary>
        /// BitConverter gives uppercase pairs joined by dashes, so {0x0A, 0xFF} becomes "0A-FF" and
        /// then "0AFF", the form FromHex reads back.
        /// </summary>
        protected static string ToHex(byte[] data)
        {
            return BitConverter.ToString(data).Replace("-", "");
        }

        protected static byte[] FromBase64String(string originalString)
        {
            return System.Convert.FromBase64String(originalString);
        }

        protected static byte[] FromUnicode(string originalString)
        {
            return unicode.GetBytes(originalString);
        }
        protected static byte[] FromASCII(string originalString)
        {
            return ascii.GetBytes(originalString);
        }
        protected static byte[] FromUTF7(string originalString)
        {
            return utf7.GetBytes(originalString);
        }
        protected static byte[] FromUTF8(string originalString)
        {
            return utf8.GetBytes(originalString);
        }
        protected static byte[] FromUTF32(string originalString)
        {
            return utf32.GetBytes(originalString);
        }

        /// <summary>
        /// Reads two characters at a time as a base-16 byte, so "0AFF" becomes {0x0A, 0xFF} and
        /// lowercase digits are accepted; an odd-length string makes the last Substring run past
        /// the end and throw.
        /// </summary>
        public static byte[] FromHex(string originalString)
        {
            int NumberChars = originalString.Length;
            byte[] bytes = new byte[NumberChars / 2];
            for (int i = 0; i < NumberChars; i += 2)
                bytes[i / 2] = Convert.ToByte(originalString.Substring(i, 2), 16);
            return bytes;

        }
        /// <summary>
        /// Returns the shared instance itself, the same object GetString and GetBytes use;
        /// Base64String and Hex fall through to the UTF-16 encoder.
        /// </summary>
        public static Encoding getEncoding(encodingOptions eo)
        {
            switch (eo)
            {
                case encodingOptions.ASCII:
                    return ascii;
                case encodingOptions.UTF7:
                    return utf7;
                case encodingOptions.UTF8:
                    return utf8;
                case encodingOptions.UTF32:
                    return utf32;
                case encodingOptions.Unicode:
                default:
                    return unicode;
            }
        }
    }
}
