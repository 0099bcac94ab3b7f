/*
 * Creates random phrases and keys, and builds and checks keyed SHA-512 digests of a phrase,
 * returned by default as Base64 with the trailing padding removed. A combined string is the phrase
 * followed directly by its digest. VerifyKey splits it at PhraseLength, recomputes the digest with
 * the supplied key and compares the two in constant time. The split depends on the shared static
 * PhraseLength, so a combined string has to be checked with the same length that built it.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics.CodeAnalysis;
using System.Linq;
using System.Text;
using System.Security.Cryptography;

namespace ZalvaBex.EncryptionLibrary
{
    public static class EncryptionCommon
    {
        /// <summary>
        /// These are public and mutable, so changing PhraseLength changes the length requested for
        /// new phrases and also the split point VerifyKey uses, for every caller.
        /// </summary>
        public static int KeyLength = 32;
        public static int PhraseLength = 32;

        public static string CreatePhrase()
        {
            return Randomizer.RandomNumberOfLettersAll(PhraseLength);
        }
        public static string CreateKey()
        {
            return Randomizer.RandomNumberOfLetters(KeyLength);
        }
        public static string Encrypt(string Phrase, string MyKey)
        {
            return Encrypt(Phrase, MyKey, EncodingUtility.encodingOptions.Base64String);
        }

        /// <summary>
        /// Hashes the UTF-8 bytes of Phrase followed by MyKey with SHA-512 and encodes the 64-byte
        /// digest. In Base64 that is 88 characters ending in "==", cut to 86; as Hex it is 128
        /// characters.
        /// </summary>
        [SuppressMessage("Microsoft.Cryptographic.Standard", "CA5351:Do Not Use Broken Cryptographic Algorithms", Justification = "Ensure backward compatibility")]
        static string Encrypt(string Phrase, string MyKey, EncodingUtility.encodingOptions encodingResult)
        {
            Byte[] tokenBytes;
            Byte[] hashedResult;
            System.Security.Cryptography.HashAlgorithm provider;
            string sReturn;

            tokenBytes = EncodingUtility.GetBytes(Phrase + MyKey, EncodingUtility.encodingOptions.UTF8);

            //SHA256/SHA512 non FIPS 
            provider = new System.Security.Cryptography.SHA512Managed();
            hashedResult = provider.ComputeHash(tokenBytes);
            provider.Dispose();

            sReturn = EncodingUtility.GetString(hashedResult, encodingResult);

            //strip off == from end of base64 strings, otherwise we need to encode on the ui
            if (encodingResult == EncodingUtility.encodingOptions.Base64String && sReturn.Substring(sReturn.Length - 2).Equals("=="))
            {
                sReturn = sReturn.Substring(0, sReturn.Length - 2);
            }
            return sReturn;
        }
        /// <summary>
        /// For example, UserId 42 with a 32-character phrase hashes "42" plus the phrase's first 22
        /// characters, with the key appended; a null Phrase throws at the Length check.
        /// </summary>
        public static string EncryptUserId(string Phrase, int UserId, string MyKey)
        {
            string checkVals;

            checkVals = UserId.ToString();
            if (Phrase.Length > 22)
            {
                checkVals += Phrase.Substring(0, 22);
            }
            else
            {
                checkVals += Phrase;
            }

            return Encrypt(checkVals, MyKey);

        }

        /// <summary>
        /// Returns false when the split yields no phrase. Otherwise it always recomputes in Base64,
        /// so strings built by the hex variant differ in length and never match.
        /// </summary>
        public static bool VerifyKey(string key, string combinedPhraseAndEncryptedString)
        {
            Dictionary<string, string> parsedValues = SplitStringIntoPhraseAndHash(combinedPhraseAndEncryptedString);
            if (!parsedValues.ContainsKey("phrase") || !parsedValues.ContainsKey("encryptedString"))
            {
                return false;
            }
            string phrase = parsedValues["phrase"];
            string encryptedString = parsedValues["encryptedString"];
            string createCheck = EncryptionCommon.Encrypt(phrase, key);
            
            if (FixedTimeEquals(encryptedString, createCheck))
            {
                return true;
            }
            return false;
        }

        private static bool FixedTimeEquals(string provided, string expected)
        {
            if (provided == null || expected == null)
            {
                return false;
            }
            // Seeding diff with the XOR of the lengths makes any length mismatch fail. The loop
            // runs over the whole of expected whatever the content, padding a shorter provided
            // with '\0'; for example "abc" against "abd" leaves 'c'^'d' = 7, giving false.
            int diff = provided.Length ^ expected.Length;
            for (int i = 0; i < expected.Length; i++)
            {
                char c = i < provided.Length ? provided[i] : '\0';
                diff |= c ^ expected[i];
            }
            return diff == 0;
        }
        public static Dictionary<string, string> SplitStringIntoPhraseAndHash(string stringToSplit)
        {
            Dictionary<string, string> PhraseToEncryptedStringDictionary = new Dictionary<string, string>();

            // The length test uses the trimmed string, but the slices come from the original, so
            // surrounding whitespace stays in the parts; input of exactly PhraseLength characters
            // gives an empty encryptedString.
            if (stringToSplit != null && stringToSplit.Trim().Length >= PhraseLength)
            {

                string sPhrase = stringToSplit.Substring(0, PhraseLength);
                string sEncrypted = stringToSplit.Substring(PhraseLength);


                PhraseToEncryptedStringDictionary.Add("phrase", sPhrase);
                PhraseToEncryptedStringDictionary.Add("encryptedString", sEncrypted);
            }
            return PhraseToEncryptedStringDictionary;
        }

        static string CreatePhraseEncryptedCombinedString(string phrase, string key, EncodingUtility.encodingOptions encodingResult)
        {
            // The phrase is stored in clear ahead of its digest, for example 32 + 86 = 118
            // characters with Base64.
            string combinedPhraseAndEncryptedString = phrase;
            combinedPhraseAndEncryptedString += Encrypt(phrase, key, encodingResult);
            return combinedPhraseAndEncryptedString;
        }

        public static string CreatePhraseEncryptedCombinedString(string phrase, string key)
        {
            return CreatePhraseEncryptedCombinedString(phrase, key, EncodingUtility.encodingOptions.Base64String);
        }

        public static string CreatePhraseEncryptedCombinedStringHexDONOTUSEFORTESTINGONLY(string phrase, string key)
        {
            return CreatePhraseEncryptedCombinedString(phrase, key, EncodingUtility.encodingOptions.Hex);
        }

    }
}
