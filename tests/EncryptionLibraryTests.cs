/*
 * Exercises EncryptionCommon's phrase and key generation, its keyed hash and the combined
 * phrase-plus-hash string, as well as EncodingUtility's conversions between text and bytes and the
 * COM-facing Crypto interface over the same operations. The tests rely on Encrypt being
 * deterministic for a given phrase and key. Expected hashes are therefore computed by calling it
 * again rather than written as literals. Phrase and key lengths come from the library's own
 * constants.
 */
using System.Linq;
using Xunit;
using ZalvaBex.EncryptionLibrary;

public class EncryptionLibraryTests
{
    [Fact]
    public void CreatesRandomPhraseAndKey()
    {
        string phrase = EncryptionCommon.CreatePhrase(), key = EncryptionCommon.CreateKey();
        Assert.Equal(EncryptionCommon.PhraseLength, phrase.Length);
        // Phrase characters may mix letters and digits, while key characters below must all be
        // letters.
        Assert.True(phrase.All(char.IsLetterOrDigit));
        Assert.Equal(EncryptionCommon.KeyLength, key.Length);
        Assert.True(key.All(char.IsLetter));
        Assert.NotEqual(key, EncryptionCommon.CreateKey());
    }

    [Fact]
    public void HashesPhraseWithKeyAsBase64WithoutPadding()
    {
        string hash = EncryptionCommon.Encrypt("phrase", "key");
        Assert.Equal(86, hash.Length); // SHA-512 is 88 Base64 characters, "==" cut
        Assert.False(hash.EndsWith("="));
        // The same phrase and key must give the same hash, and changing only the key must change
        // it.
        Assert.Equal(hash, EncryptionCommon.Encrypt("phrase", "key"));
        Assert.NotEqual(hash, EncryptionCommon.Encrypt("phrase", "other"));
    }

    [Fact]
    public void EncryptUserIdUsesOnlyFirst22CharactersOfPhrase()
    {
        string phrase = new string('a', 22);
        // Characters after the 22nd are ignored, so appending "tail" leaves the result unchanged.
        Assert.Equal(EncryptionCommon.EncryptUserId(phrase, 7, "k"), EncryptionCommon.EncryptUserId(phrase + "tail", 7, "k"));
        // The result equals hashing the user id's decimal text followed by the phrase. For
        // example, id 7 with 22 'a' characters hashes "7" plus those 22 characters under key "k".
        Assert.Equal(EncryptionCommon.Encrypt("7" + phrase, "k"), EncryptionCommon.EncryptUserId(phrase, 7, "k"));
        Assert.NotEqual(EncryptionCommon.EncryptUserId(phrase, 7, "k"), EncryptionCommon.EncryptUserId(phrase, 8, "k"));
    }

    [Fact]
    public void CombinedStringSplitsAndVerifiesOnlyWithItsKey()
    {
        string key = EncryptionCommon.CreateKey(), phrase = EncryptionCommon.CreatePhrase();
        string combined = EncryptionCommon.CreatePhraseEncryptedCombinedString(phrase, key);
        // The split yields a dictionary with "phrase" and "encryptedString" entries.
        var parts = EncryptionCommon.SplitStringIntoPhraseAndHash(combined);
        Assert.Equal(phrase, parts["phrase"]);
        Assert.Equal(EncryptionCommon.Encrypt(phrase, key), parts["encryptedString"]);
        Assert.True(EncryptionCommon.VerifyKey(key, combined));
        Assert.False(EncryptionCommon.VerifyKey(EncryptionCommon.CreateKey(), combined));
        // Changing the last hash character breaks verification. A string one character shorter
        // than a phrase also fails, and splitting it returns an empty dictionary rather than
        // throwing.
        Assert.False(EncryptionCommon.VerifyKey(key, combined.Substring(0, combined.Length - 1) + "x"));
        Assert.False(EncryptionCommon.VerifyKey(key, phrase.Substring(1)));
        Assert.Empty(EncryptionCommon.SplitStringIntoPhraseAndHash(phrase.Substring(1)));
    }

    [Theory]
    [InlineData(EncodingUtility.encodingOptions.ASCII, "plain text")]
    [InlineData(EncodingUtility.encodingOptions.UTF7, "caf\u00e9 +1")]
    [InlineData(EncodingUtility.encodingOptions.UTF8, "caf\u00e9")]
    [InlineData(EncodingUtility.encodingOptions.UTF32, "caf\u00e9")]
    [InlineData(EncodingUtility.encodingOptions.Unicode, "caf\u00e9")]
    [InlineData(EncodingUtility.encodingOptions.Base64String, "AQIDBA==")]
    [InlineData(EncodingUtility.encodingOptions.Hex, "00FF10A0")]
    public void EncodingsRoundTrip(EncodingUtility.encodingOptions option, string text)
    {
        Assert.Equal(text, EncodingUtility.GetString(EncodingUtility.GetBytes(text, option), option));
    }

    [Fact]
    public void HexIsUpperCaseWithoutDashes()
    {
        Assert.Equal("00FF10", EncodingUtility.GetString(new byte[] { 0, 255, 16 }, EncodingUtility.encodingOptions.Hex));
        // FromHex accepts lower-case digits, even though GetString writes upper case.
        Assert.Equal(new byte[] { 0xAB, 0x01 }, EncodingUtility.FromHex("ab01"));
    }

    [Fact]
    public void ComInterfaceDoesTheWholeJob()
    {
        // Calls through Crypto must agree with EncryptionCommon. Its SplitStringIntoPhraseAndHash
        // returns an array ordered phrase then hash, not a dictionary.
        Crypto crypto = new EncryptionCOMInterface();
        string key = crypto.CreateKey(), phrase = EncryptionCommon.CreatePhrase();
        string combined = crypto.CreatePhraseEncryptedCombinedString(phrase, key);
        Assert.Equal(new[] { phrase, crypto.Encrypt(phrase, key) }, crypto.SplitStringIntoPhraseAndHash(combined));
        Assert.True(crypto.VerifyKey(key, combined));
        // A key with one extra character appended must fail verification.
        Assert.False(crypto.VerifyKey(key + "x", combined));
        Assert.Equal(EncryptionCommon.EncryptUserId(phrase, 3, key), crypto.EncryptUserId(phrase, 3, key));
    }
}
