// Token helpers for guest/user auth.
//   ValidateCampusJwt  checks the HMAC signature of "<header>.<payload>.<sig>" and returns the "sub" and "aud" claims.
//   Mint/ValidateSecret  HMAC’d opaque secret "<b64u(payload).b64u(hmac)>" for pre-auth.
using System;
using System.Security.Cryptography;
using System.Text;
using System.Text.Json;

namespace QuateRa.Services;

public static class Tokens
{
    // With neither setting, a random key of this process: its secrets still verify here, and no token signed outside does.
    public static string Key = Environment.GetEnvironmentVariable("QUATERA_JWT_KEY") ?? Environment.GetEnvironmentVariable("CAMPUS_KEY") ?? Convert.ToBase64String(RandomNumberGenerator.GetBytes(32));

    static byte[] Hmac(string data) => HMACSHA256.HashData(Encoding.UTF8.GetBytes(Key), Encoding.UTF8.GetBytes(data));
    static string B64Url(byte[] b) => Convert.ToBase64String(b).TrimEnd('=').Replace('+','-').Replace('/','_');
    static byte[] FromB64Url(string s) { s = s.Replace('-','+').Replace('_','/'); while (s.Length % 4 != 0) s += "="; return Convert.FromBase64String(s); }

    /// <summary>Verify the token's HMAC signature and parse the "sub" and "aud" claims; null if invalid or "sub" is missing.</summary>
    public static (string sub, string aud)? ValidateCampusJwt(string jwt)
    {
        if (string.IsNullOrEmpty(jwt)) return null;
        var p = jwt.Split('.');
        if (p.Length != 3) return null;
        try
        {
            var expected = B64Url(Hmac(p[0] + "." + p[1]));
            if (!CryptographicOperations.FixedTimeEquals(Encoding.ASCII.GetBytes(expected), Encoding.ASCII.GetBytes(p[2])))
                return null;
            using var doc = JsonDocument.Parse(FromB64Url(p[1]));
            var root = doc.RootElement;
            var sub = root.TryGetProperty("sub", out var s) ? s.ToString() : null;
            var aud = root.TryGetProperty("aud", out var a) ? a.ToString() : null;
            return sub == null ? null : (sub, aud);
        }
        catch { return null; }
    }

    public static string MintSecret(string userId, string nick)
    {
        var exp = DateTimeOffset.UtcNow.AddHours(12).ToUnixTimeSeconds();
        var payload = $"{userId}|{nick}|{exp}";
        return B64Url(Encoding.UTF8.GetBytes(payload)) + "." + B64Url(Hmac(payload));
    }

    /// <summary>Validate a pre-auth token of the form "&lt;b64u(payload)&gt;.&lt;b64u(hmac)&gt;", payload = "userId|nick|expUnix".</summary>
    public static (string userId, string nick)? ValidateSecret(string secret)
    {
        if (string.IsNullOrEmpty(secret)) return null;
        var i = secret.IndexOf('.');
        if (i <= 0) return null;
        try
        {
            var payload = Encoding.UTF8.GetString(FromB64Url(secret[..i]));
            if (B64Url(Hmac(payload)) != secret[(i + 1)..]) return null;
            var p = payload.Split('|');
            if (p.Length != 3 || !long.TryParse(p[2], out var exp) || exp < DateTimeOffset.UtcNow.ToUnixTimeSeconds()) return null;
            return (p[0], p[1]);
        }
        catch { return null; }
    }
}
