using System.Numerics;
using System.Security.Cryptography;

namespace QuateRa.Protocol;

// Diffie-Hellman key agreement over the 768-bit MODP prime. The generator
// defaults to 22 and can be overridden with QUATERA_DH_GENERATOR.
// The shared secret is hashed with SHA-256 in several byte orders; the first
// ordering that yields a validated plaintext becomes the AES key.
public sealed class PhotonCrypto
{
    private static readonly BigInteger Prime =
        BigInteger.Parse("0FFFFFFFFFFFFFFFFC90FDAA22168C234C4C6628B80DC1CD129024E088A67CC74020BBEA63B139B22514A08798E3404DDEF9519B3CD3A431B302B0A6DF25F14374FE1356D6D51C245E485B576625E7EC6F44C42E9A63A3620FFFFFFFFFFFFFFFF", System.Globalization.NumberStyles.HexNumber);
    public static int Generator = int.TryParse(Environment.GetEnvironmentVariable("QUATERA_DH_GENERATOR"), out var g) ? g : 22;

    private readonly BigInteger _priv;
    public readonly byte[] PublicKey;      // big-endian, zero-padded to 96
    private BigInteger _shared;
    private byte[]? _aesKey;
    private List<byte[]>? _candidates;     // AES key ordering candidates (confirm on first decrypt)

    public PhotonCrypto()
    {
        byte[] rnd = RandomNumberGenerator.GetBytes(64);
        // BigInteger(rnd,true,true) reads unsigned big-endian: always non-negative
        _priv = new BigInteger(rnd, true, true) % (Prime - 2) + 1;
        BigInteger pub = BigInteger.ModPow(Generator, _priv, Prime);
        PublicKey = ToFixed(pub, 96);
    }

    public bool Ready => _aesKey != null || _candidates != null;

    public void DeriveSharedKey(byte[] clientPublicKey)
    {
        var peer = new BigInteger(clientPublicKey, true, true);
        _shared = BigInteger.ModPow(peer, _priv, Prime);
        byte[] unsignedBe = _shared.ToByteArray(true, true);  // unsigned, big-endian
        byte[] unsignedLe = _shared.ToByteArray(true, false); // unsigned, little-endian
        byte[] signedLe = _shared.ToByteArray(false, false);  // signed, little-endian
        byte[] fixedBe = ToFixed(_shared, 96);                // unsigned, big-endian, padded to 96 bytes
        _candidates = new List<byte[]>();
        foreach (var sec in new[] { unsignedBe, fixedBe, unsignedLe, signedLe })
        {
            byte[] k = SHA256.HashData(sec);
            if (!_candidates.Any(c => c.AsSpan().SequenceEqual(k))) _candidates.Add(k);
        }
        _aesKey = null;
    }

    private static byte[] ToFixed(BigInteger v, int len)
    {
        byte[] b = v.ToByteArray(true, true);   // unsigned, big-endian
        if (b.Length == len) return b;
        var r = new byte[len];
        if (b.Length > len) Buffer.BlockCopy(b, b.Length - len, r, 0, len);
        else Buffer.BlockCopy(b, 0, r, len - b.Length, b.Length);
        return r;
    }

    private static byte[] AesRun(byte[] key, byte[] data, bool encrypt)
    {
        using var aes = Aes.Create();
        aes.Key = key;
        aes.IV = new byte[16];
        aes.Mode = CipherMode.CBC;
        aes.Padding = PaddingMode.PKCS7;
        using var t = encrypt ? aes.CreateEncryptor() : aes.CreateDecryptor();
        return t.TransformFinalBlock(data, 0, data.Length);
    }

    // Confirms the key ordering on the first ciphertext the validator accepts.
    // Returns plaintext or null.
    public byte[]? TryDecryptAdaptive(byte[] cipher, Func<byte[], bool> validate)
    {
        if (_aesKey != null)
        {
            try { return AesRun(_aesKey, cipher, false); } catch { return null; }
        }
        if (_candidates == null) return null;
        foreach (var k in _candidates)
        {
            byte[] pt;
            try { pt = AesRun(k, cipher, false); } catch { continue; }
            if (validate(pt)) { _aesKey = k; return pt; }
        }
        return null;
    }

    public byte[]? Encrypt(byte[] plain)
    {
        byte[]? k = _aesKey ?? _candidates?.FirstOrDefault();
        return k == null ? null : AesRun(k, plain, true);
    }
}
