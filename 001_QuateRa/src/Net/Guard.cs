using System.Collections.Concurrent;
using System.Net;
using QuateRa.Services;

namespace QuateRa.Net;

// Single home for the server's guard/DoS limits. Every limit can be
// overridden through its environment variable.
public static class Guard
{
    private static int Env(string name, int dflt) => int.TryParse(Environment.GetEnvironmentVariable(name), out var v) ? v : dflt;

    // Address key used by every per-IP structure below.
    public static string IpOf(EndPoint ep) => ep is IPEndPoint ip ? ip.Address.ToString() : ep.ToString() ?? "";

    // ---- Connections per IP, and connect attempts per IP in a 10-second window.
    public static readonly int MaxPeersPerIp = Env("QUATERA_MAX_PEERS_PER_IP", 16);
    public static readonly int ConnectsPerIpPer10s = Env("QUATERA_CONNECTS_PER_IP_10S", 30);

    // ---- Inbound byte rate.
    public static readonly int InBytesPerSec = Env("QUATERA_IN_BYTES_PER_SEC", 2097152);
    public static readonly int InBytesBurst = Env("QUATERA_IN_BYTES_BURST", 8388608);

    // ---- Seconds of sustained flooding before a peer is kicked.
    public static readonly int FloodKickAfterSec = Env("QUATERA_FLOOD_KICK_AFTER_SEC", 5);

    // ---- Reassembly and reliable-delivery limits.
    public static readonly int MaxFragmentTotal = Env("QUATERA_MAX_FRAGMENT_TOTAL", 8388608);
    public static readonly int MaxFragmentSets = Env("QUATERA_MAX_FRAGMENT_SETS", 16);
    public static readonly int MaxPendingReliable = Env("QUATERA_MAX_PENDING_RELIABLE", 4096);
    public static readonly int IpBanSec = Env("QUATERA_IP_BAN_SEC", 300);

    // ---- Operation dispatch rate.
    public static readonly int OpsPerSec = Env("QUATERA_OPS_PER_SEC", 2000);
    public static readonly int OpsBurst = Env("QUATERA_OPS_BURST", 10000);

    // ---- EventData ingress rate.
    public static readonly int EventBytesPerSec = Env("QUATERA_EVENT_BYTES_PER_SEC", 2097152);
    public static readonly int EventBytesBurst = Env("QUATERA_EVENT_BYTES_BURST", 8388608);

    // ---- Largest accepted event body.
    public static readonly int MaxEventBytes = Env("QUATERA_MAX_EVENT_BYTES", 4194304);

    // ---- Cache caps.
    public static readonly int MaxRoomCache = Env("QUATERA_MAX_ROOM_CACHE", 100000);
    public static readonly int MaxActorCache = Env("QUATERA_MAX_ACTOR_CACHE", 8192);

    // ---- Operation flood detection and its ban length.
    public static readonly int OpKickAfter = Env("QUATERA_OP_KICK_AFTER", 1500);
    public static readonly int OpFloodBanSec = Env("QUATERA_OP_FLOOD_BAN_SEC", 60);

    // ---- IP cool-off for persistent misbehaviour.
    private static readonly ConcurrentDictionary<string, long> _banned = new();
    public static void BanIp(string ip, string why, int? seconds = null)
    {
        long until = DateTimeOffset.UtcNow.ToUnixTimeSeconds() + (seconds ?? IpBanSec);   // an existing longer ban is kept
        _banned.AddOrUpdate(ip, until, (_, cur) => Math.Max(cur, until));
        Log.Warn($"guard: ip {ip} cooled for {seconds ?? IpBanSec}s - {why}");
    }
    public static bool IsBanned(string ip)
    {
        if (!_banned.TryGetValue(ip, out var until)) return false;
        if (until > DateTimeOffset.UtcNow.ToUnixTimeSeconds()) return true;
        _banned.TryRemove(ip, out _);
        return false;
    }

    private static readonly ConcurrentDictionary<string, (int Count, long WindowStart)> _connects = new();
    public static bool AllowConnect(string ip)
    {
        long now = DateTimeOffset.UtcNow.ToUnixTimeSeconds();
        var (count, _) = _connects.AddOrUpdate(ip,
            _ => (1, now),
            (_, cur) => now - cur.WindowStart >= 10 ? (1, now) : (cur.Count + 1, cur.WindowStart));
        if (_connects.Count > 10000)   // expired addresses are dropped
            foreach (var kv in _connects) if (now - kv.Value.WindowStart > 60) _connects.TryRemove(kv.Key, out _);
        return count <= ConnectsPerIpPer10s;   // no ban: the attempt itself fails, nothing else
    }
}

// Token bucket with continuous refill: tokens accrue at the rate per second,
// capped at the burst size.
public sealed class TokenBucket
{
    // "still-violating" only when the previous rejection arrived within 2s.
    private const int RunGapMs = 2000;
    private readonly double _rate, _burst;
    private double _tokens;
    private long _last;
    private long _lastDropMs = long.MinValue;
    public long Dropped, DroppedSince;
    public long ViolatingSinceMs;   // wall-clock ms when this run began; 0 = none — lets the caller measure the ACTUAL duration of abuse (flood kick), not how many messages happened in the run

    public TokenBucket(int ratePerSec, int burst) { _rate = ratePerSec; _burst = burst; _tokens = burst; _last = long.MinValue; }

    public bool Take(double n, long nowMs)
    {
        if (_last == long.MinValue) _last = nowMs;   // first use: no retroactive refill
        double elapsed = (nowMs - _last) / 1000.0;   // no refill unless time advanced
        if (elapsed > 0) { _tokens = Math.Min(_burst, _tokens + elapsed * _rate); _last = nowMs; }
        if (_tokens >= n) { _tokens -= n; if (ViolatingSinceMs != 0 && nowMs - _lastDropMs > RunGapMs) { DroppedSince = 0; ViolatingSinceMs = 0; } return true; }
        if (ViolatingSinceMs == 0 || nowMs - _lastDropMs > RunGapMs) { DroppedSince = 0; ViolatingSinceMs = nowMs; }   // a run starts here
        Dropped++; DroppedSince++; _lastDropMs = nowMs;
        return false;
    }
}
