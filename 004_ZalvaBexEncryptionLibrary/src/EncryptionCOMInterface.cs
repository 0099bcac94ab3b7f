/*
 * Makes the hashing helpers available to COM clients: EncryptionCOMInterface implements the dual
 * Crypto interface and forwards each call to the static EncryptionCommon methods, and only the
 * split result needs converting, from a dictionary to a two-element string array.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace ZalvaBex.EncryptionLibrary
{
    public class EncryptionCOMInterface : Crypto
    {
        public int KeyLength = 32;
        public int PhraseLength = 32;

        public string CreatePhrase()
        {
            return EncryptionCommon.CreatePhrase();
        }
        public string CreateKey()
        {
            return EncryptionCommon.CreateKey();
        }
        public string Encrypt(string Phrase, string MyKey)
        {
            return EncryptionCommon.Encrypt(Phrase, MyKey);
        }
        public string EncryptUserId(string Phrase, int UserId, string MyKey)
        {
            return EncryptionCommon.EncryptUserId(Phrase, UserId, MyKey);

        }

        public bool VerifyKey(string key, string combinedPhraseAndEncryptedString)
        {
            return EncryptionCommon.VerifyKey(key, combinedPhraseAndEncryptedString);
        }
        /// <summary>
        /// Index 0 holds the phrase and index 1 the hash; for null input or input shorter than the
        /// phrase length the dictionary is empty, and these lookups throw KeyNotFoundException.
        /// </summary>
        public string[] SplitStringIntoPhraseAndHash(string stringToSplit)
        {
            Dictionary<string, string> parsedValues = EncryptionCommon.SplitStringIntoPhraseAndHash(stringToSplit);
            string[] allStrings = new string[2];
            allStrings[0] = parsedValues["phrase"];
            allStrings[1] = parsedValues["encryptedString"];
            return allStrings;
        }
        public string CreatePhraseEncryptedCombinedString(string phrase, string key)
        {
            return EncryptionCommon.CreatePhraseEncryptedCombinedString(phrase, key);
        }

    }

    /// <summary>
    /// Late-bound callers bind to this GUID and to the DispId numbers, so changing or renumbering
    /// them breaks clients built against the current interface.
    /// </summary>
    [Guid("dad581c4-0119-4064-8890-e2d1ea5990f4")]
    [ComVisible(true)]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    public interface Crypto
    {
        [DispId(1)]
        string CreateKey();
        [DispId(2)]
        string Encrypt(string Phrase, string MyKey);
        [DispId(3)]
        string EncryptUserId(string Phrase, int UserId, string MyKey);

        [DispId(4)]
        bool VerifyKey(string key, string combinedPhraseAndEncryptedString);

        [DispId(5)]
        string[] SplitStringIntoPhraseAndHash(string stringToSplit);

        [DispId(6)]
        string CreatePhraseEncryptedCombinedString(string phrase, string key);


    }

}
