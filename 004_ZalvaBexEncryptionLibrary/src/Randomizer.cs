/*
 * Builds random strings from a fixed alphabet of ASCII letters, or of letters and digits, and
 * draws each character from a cryptographic random number generator.
 */
using System;
using System.Security.Cryptography;
using System.Text;

namespace ZalvaBex.EncryptionLibrary
{
    public static class Randomizer
    {
        private const string Letters = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz";
        private const string LettersAndDigits = Letters + "0123456789";

        public static string RandomNumberOfLetters(int length)
        {
            return RandomString(Letters, length);
        }

        public static string RandomNumberOfLettersAll(int length)
        {
            return RandomString(LettersAndDigits, length);
        }

        /// <summary>
        /// Each character costs four random bytes, which are read as a uint and reduced modulo the
        /// alphabet size. For example, with the 62-character set a value of 125 gives index 1,
        /// which is 'B'. A length of zero returns an empty string without drawing any bytes. A
        /// negative length makes the StringBuilder constructor throw.
        /// </summary>
        private static string RandomString(string characters, int length)
        {
            StringBuilder sb = new StringBuilder(length);
            byte[] buffer = new byte[4];
            using (RandomNumberGenerator rng = RandomNumberGenerator.Create())
            {
                while (sb.Length < length)
                {
                    rng.GetBytes(buffer);
                    sb.Append(characters[(int)(BitConverter.ToUInt32(buffer, 0) % (uint)characters.Length)]);
                }
            }
            return sb.ToString();
        }
    }
}
