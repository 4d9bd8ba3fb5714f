/*
 * Drives the server under test as a UDP game client. Each datagram is a 12-byte header followed by
 * commands: reliable commands are acked and deduplicated, fragments are rejoined, and each whole
 * message is decoded into a Msg in the inbox. A background Loop fills the inbox under its lock and
 * pulses it. Test threads block in Next until a matching Msg arrives or time runs out; Next takes
 * that Msg out and leaves the others for later calls. Open must come first, because it waits for
 * the connect reply and the Init answer. Reliable sends number themselves from Seq, which callers
 * must advance by hand when they send fragments.
 */
using System.Buffers.Binary;
using System.Net;
using System.Net.Sockets;
using QuateRa.Protocol;

namespace QuateRa.Server.Tests;

// Wire codes as a game client knows them: the realtime protocol's numbers, kept apart from the server's own names.
static class Op
{
    public const byte Join = 226, Create = 227, Leave = 254, Raise = 253, SetProps = 252, GetProps = 251, Groups = 248,
        Auth = 230, Lobby = 229, LeaveLobby = 228, GameList = 217, JoinRandom = 225, Friends = 222, LobbyStats = 221, Regions = 220;
}

static class Pk
{
    public const byte RoomName = 255, ActorNr = 254, Target = 253, ActorList = 252, Props = 251, Broadcast = 250,
        PlayerProps = 249, GameProps = 248, Cache = 247, Receivers = 246, Data = 245, Code = 244, Group = 240,
        Remove = 239, Add = 238, EmptyTtl = 236, PlayerTtl = 235, IsInactive = 233, Expected = 231, JoinMode = 215,
        Master = 203, Secret = 221, UserId = 225, Address = 230;
}

/// <summary>A message from the server: type (1 init, 3 response, 4 event, 7 internal response), code, return code, parameters.</summary>
public sealed record Msg(byte Type, byte Code, short Rc, Dictionary<byte, object?> P)
{
    /// <summary>
    /// A missing key gives null instead of throwing, so tests can index parameters the server left
    /// out.
    /// </summary>
    public object? this[byte key] => P.GetValueOrDefault(key);
}

/// <summary>
/// A game client on 127.0.0.1: the UDP transport (connect, acks, reliable channel 0, fragments) and messages written and
/// read with the server's own GpBinary16 / GpBinary18 codecs, in the format chosen at Init.
/// </summary>
public sealed class Client : IDisposable
{
    /// <summary>
    /// Port 0 lets the system pick a free loopback port; the constructor's Connect fixes the peer,
    /// so sends need no endpoint and only that peer's datagrams are received.
    /// </summary>
    readonly UdpClient _udp = new(new IPEndPoint(IPAddress.Loopback, 0));
    /// <summary>
    /// Written into bytes 8-11 of every datagram this client sends.
    /// </summary>
    readonly int _challenge = Random.Shared.Next();
    /// <summary>
    /// Decoded messages not yet taken by Next; it is also the monitor Loop pulses and Next waits
    /// on.
    /// </summary>
    readonly List<Msg> _inbox = new();
    /// <summary>
    /// The channel sits in the high 32 bits and the seq in the low ones, so equal seqs on two
    /// channels stay distinct; a repeated reliable command is acked again but delivered only once.
    /// </summary>
    readonly HashSet<long> _seen = new();
    /// <summary>
    /// Unfinished fragmented messages, keyed by their first seq; each part is keyed by its byte
    /// offset, so the sorted values concatenate in message order.
    /// </summary>
    readonly Dictionary<int, SortedDictionary<int, byte[]>> _frags = new();
    /// <summary>
    /// Completed by Handle when a type 3 command arrives; Open waits on it.
    /// </summary>
    readonly TaskCompletionSource _verified = new(TaskCreationOptions.RunContinuationsAsynchronously);
    readonly CancellationTokenSource _cts = new();
    /// <summary>
    /// Chooses the 1.8 or the 1.6 codec, for writing and for reading alike.
    /// </summary>
    public readonly bool P18;
    public int Seq = 1;                 // last reliable seq sent on channel 0; Init took 1
    public string Secret = "";

    Client(string host, int port, bool p18)
    {
        P18 = p18;
        _udp.Connect(IPAddress.Parse(host), port);
        // The receive loop starts before Open sends anything, so the connect reply cannot arrive
        // unheard.
        _ = Task.Run(Loop);
    }

    /// <summary>Connect, VerifyConnect, then Init with protocol minor 6 (1.6) or 8 (1.8), answered by F3 01.</summary>
    public static Client Open(string host, int port, byte minor = 6)
    {
        // Any minor of 8 or above selects the 1.8 codecs; 6 or 7 select 1.6.
        var c = new Client(host, port, minor >= 8);
        // A type 2 command on channel 0xFF with 32 zero bytes; its type 3 reply completes
        // _verified.
        c.Packet(Cmd(2, 1, new byte[32], channel: 0xFF));
        if (!c._verified.Task.Wait(3000)) throw new TimeoutException("no VerifyConnect");
        // Byte 3 carries the minor version and the name starts at offset 9; the remaining bytes
        // stay zero.
        var init = new byte[9 + 32];
        init[0] = 0xF3; init[2] = 1; init[3] = minor;
        "quatera-test"u8.CopyTo(init.AsSpan(9));
        // Sent with seq 1, which is why Seq starts at 1.
        c.Packet(Cmd(6, 1, init));
        // Deliver maps the Init answer to a Msg of type 1 with no parameters.
        c.Next(m => m.Type == 1);
        return c;
    }

    public static Client Open(string address, byte minor = 6)
        => Open(address[..address.IndexOf(':')], int.Parse(address[(address.IndexOf(':') + 1)..]), minor);

    // ---- sending -------------------------------------------------------------------------------

    public static byte[] Cmd(byte type, int seq, byte[] payload, byte channel = 0, byte flags = 1)
    {
        // The header holds the type, channel and flags, a zero byte, then the big-endian total
        // length including the header and the big-endian seq. A 5-byte payload gives length 17.
        // Flags 1 is the bit Handle treats as reliable.
        var c = new byte[12 + payload.Length];
        c[0] = type; c[1] = channel; c[2] = flags;
        BinaryPrimitives.WriteInt32BigEndian(c.AsSpan(4), c.Length);
        BinaryPrimitives.WriteInt32BigEndian(c.AsSpan(8), seq);
        payload.CopyTo(c, 12);
        return c;
    }

    /// <summary>One message as n fragment commands with seqs start, start+1, ...</summary>
    public static byte[][] Fragments(int start, byte[] m, int n)
    {
        // Ceiling division: a 10-byte message in 3 parts gives size 4 and parts of 4, 4 and 2
        // bytes. The caller still has to advance Seq by n.
        int size = (m.Length + n - 1) / n;
        return Enumerable.Range(0, n).Select(i =>
        {
            int off = i * size, len = Math.Min(size, m.Length - off);
            var f = new byte[20 + len];
            // The 20-byte fragment header, all big-endian, holds the first seq, the fragment
            // count, the fragment number, the whole message length and the byte offset.
            foreach (var (at, v) in new[] { (0, start), (4, n), (8, i), (12, m.Length), (16, off) })
                BinaryPrimitives.WriteInt32BigEndian(f.AsSpan(at), v);
            Buffer.BlockCopy(m, off, f, 20, len);
            return Cmd(8, start + i, f);
        }).ToArray();
    }

    /// <summary>One datagram holding the given commands.</summary>
    public void Packet(params byte[][] cmds)
    {
        var p = new byte[12 + cmds.Sum(c => c.Length)];
        // Byte 3 holds the command count, so one datagram carries at most 255 commands.
        p[3] = (byte)cmds.Length;
        // The send time in milliseconds.
        BinaryPrimitives.WriteInt32BigEndian(p.AsSpan(4), Environment.TickCount);
        BinaryPrimitives.WriteInt32BigEndian(p.AsSpan(8), _challenge);
        int at = 12;
        foreach (var c in cmds) { c.CopyTo(p, at); at += c.Length; }
        _udp.Send(p);
    }

    /// <summary>F3, message type, code, parameters, in this client's format.</summary>
    public byte[] Message(byte type, byte code, Dictionary<byte, object?> p)
    {
        if (P18) { var w = new GpBinary18.Writer(); w.U8(0xF3); w.U8(type); w.U8(code); w.Params(p); return w.ToArray(); }
        var v = new GpBinary16.Writer(); v.U8(0xF3); v.U8(type); v.U8(code); v.Params(p); return v.ToArray();
    }

    /// <summary>
    /// Pre-increment, so the first Send after Open uses seq 2, following Init's 1.
    /// </summary>
    public void Send(byte[] message) => Packet(Cmd(6, ++Seq, message));

    public Msg Request(byte op, Dictionary<byte, object?>? p = null)
    {
        Send(Message(2, op, p ?? new()));
        // Takes the first response with this code, so an unclaimed earlier response to the same op
        // would be returned instead.
        return Next(m => m.Type == 3 && m.Code == op);
    }

    // ---- receiving -----------------------------------------------------------------------------

    public Msg Next(Func<Msg, bool> match, int ms = 3000)
    {
        // The deadline is fixed once, so waking for messages that do not match does not stretch
        // the total wait.
        long end = Environment.TickCount64 + ms;
        lock (_inbox)
            while (true)
            {
                var m = _inbox.FirstOrDefault(match);
                if (m != null) { _inbox.Remove(m); return m; }
                long left = end - Environment.TickCount64;
                if (left <= 0) throw new TimeoutException("no matching message");
                // Releases the lock while waiting; Deliver's PulseAll wakes it to scan again.
                Monitor.Wait(_inbox, (int)left);
            }
    }

    public Msg Event(byte code, int? actor = null)
        => Next(m => m.Type == 4 && m.Code == code && (actor == null || Equals(m[Pk.ActorNr], actor)));

    /// <summary>All that arrived before an echo round trip, i.e. all the server had queued for us before it.</summary>
    public List<Msg> Drain()
    {
        // The reply comes after whatever the server queued earlier, so once it is taken, the inbox
        // holds everything that came before it.
        Send(Message(6, 1, new()));
        Next(m => m.Type == 7 && m.Code == 1);
        lock (_inbox) { var all = _inbox.ToList(); _inbox.Clear(); return all; }
    }

    async Task Loop()
    {
        while (!_cts.IsCancellationRequested)
        {
            byte[] pkt;
            // Cancellation or disposing the socket ends the loop.
            try { pkt = (await _udp.ReceiveAsync(_cts.Token)).Buffer; } catch { return; }
            try { lock (_inbox) Handle(pkt); } catch { /* unreadable: the test waiting for it times out */ }
        }
    }

    void Handle(byte[] pkt)
    {
        // The packet's send time, which is echoed in every ack.
        int sent = BinaryPrimitives.ReadInt32BigEndian(pkt.AsSpan(4)), pos = 12;
        for (int i = 0; i < pkt[3]; i++)
        {
            byte type = pkt[pos], channel = pkt[pos + 1], flags = pkt[pos + 2];
            int len = BinaryPrimitives.ReadInt32BigEndian(pkt.AsSpan(pos + 4)), seq = BinaryPrimitives.ReadInt32BigEndian(pkt.AsSpan(pos + 8));
            // Copied out, because the same datagram may still hold further commands.
            var body = pkt.AsSpan(pos + 12, len - 12).ToArray();
            pos += len;
            if ((flags & 1) != 0)
            {
                var ack = new byte[8];
                BinaryPrimitives.WriteInt32BigEndian(ack, seq);
                BinaryPrimitives.WriteInt32BigEndian(ack.AsSpan(4), sent);
                // Every reliable command is acked, repeats included, with an unreliable type 1
                // command on the same channel carrying its seq and the packet's send time. Acking
                // repeats matters because the peer resends when an earlier ack was lost.
                Packet(Cmd(1, 0, ack, channel, 0));
                if (!_seen.Add(((long)channel << 32) | (uint)seq)) continue;   // a resend
            }
            switch (type)
            {
                case 3: _verified.TrySetResult(); break;
                case 6: Deliver(body); break;
                // The first four bytes of a type 7 body are skipped before decoding.
                case 7: Deliver(body[4..]); break;
                case 8:
                    int start = BinaryPrimitives.ReadInt32BigEndian(body);
                    if (!_frags.TryGetValue(start, out var parts)) _frags[start] = parts = new();
                    parts[BinaryPrimitives.ReadInt32BigEndian(body.AsSpan(16))] = body[20..];
                    // A set is complete once it holds as many parts as the count in bytes 4-7; a
                    // repeated fragment overwrites its own slot and does not add a new one.
                    if (parts.Count < BinaryPrimitives.ReadInt32BigEndian(body.AsSpan(4))) break;
                    _frags.Remove(start);
                    Deliver(parts.Values.SelectMany(x => x).ToArray());
                    break;
            }
        }
    }

    void Deliver(byte[] m)
    {
        // Anything shorter than 2 bytes or not starting with 0xF3 is dropped silently, so a test
        // waiting for it times out.
        if (m.Length < 2 || m[0] != 0xF3) return;
        // The top bit of the type byte is masked off, so a flagged type still matches its plain
        // number.
        byte t = (byte)(m[1] & 0x7F);
        Msg msg;
        if (t == 1) msg = new(1, 0, 0, new());
        else if (P18)
        {
            var r = new GpBinary18.Reader(m, 2);
            byte code = r.U8();
            short rc = 0;
            // Messages other than events carry a return code and one further value; that value is
            // read and dropped before the parameters.
            if (t != 4) { rc = r.I16(); r.Value(); }
            msg = new(t, code, rc, r.Params());
        }
        else if (t == 4) { var e = GpBinary16.ReadEvent(m.AsSpan(2)); msg = new(t, e.Code, 0, e.Params); }
        else { var o = GpBinary16.ReadOperationResponse(m.AsSpan(2)); msg = new(t, o.Code, o.ReturnCode, o.Params); }
        _inbox.Add(msg);
        Monitor.PulseAll(_inbox);
    }

    public void Dispose()
    {
        // The type 4 command goes out while the socket is still open; a failed send is ignored so
        // the loop is always cancelled and the socket closed.
        try { Packet(Cmd(4, 0, Array.Empty<byte>(), 0xFF, 2)); } catch { }
        _cts.Cancel();
        _udp.Dispose();
    }
}
