/*
 * Creates a key and a phrase and builds a combined string from them. It prints the key and the
 * string, then shows what VerifyKey returns for that string with its own key and with a newly
 * created key.
 */
using System;
using ZalvaBex.EncryptionLibrary;

class Program
{
    static void Main()
    {
        string key = EncryptionCommon.CreateKey();
        string phrase = EncryptionCommon.CreatePhrase();
        string combined = EncryptionCommon.CreatePhraseEncryptedCombinedString(phrase, key);
        Console.WriteLine("key:      " + key);
        Console.WriteLine("combined: " + combined);
        Console.WriteLine("verified with its key: " + EncryptionCommon.VerifyKey(key, combined));
        Console.WriteLine("verified with another: " + EncryptionCommon.VerifyKey(EncryptionCommon.CreateKey(), combined));
    }
}
