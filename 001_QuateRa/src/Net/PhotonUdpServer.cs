/*
 * Runs a UDP server for a Photon-style reliable protocol. RunAsync receives datagrams on one
 * socket and hands each to HandlePacket, which finds or creates the Peer, checks its session
 * challenge and inbound byte budget, and walks the packed commands through HandleCommand. Reliable
 * and fragment commands pass through DeliverReliable, which releases messages to OnMessage in
 * sequence order; unreliable ones are filtered by their own counter. Outbound messages go through
 * Enqueue into a per-peer queue, and Flush packs pending acks and queued commands into datagrams
 * of at most Mtu bytes. TickLoop runs every 20 ms to time out silent peers, queue pings, resend
 * unacked commands with backoff, and flush, with per-peer state touched under lock(peer).
 */
using System.Buffers.Binary;
using System.Collections.Concurrent;
using System.Diagnostics;
using System.Net;
using System.Net.Sockets;

namespace QuateRa.Net;

/// <summary>
/// Photon reliable-UDP server transport: MTU-sized datagrams made of
/// type + channel + flags + length commands, with per-channel reliable sequencing, ack and
/// resend logic, fragment reassembly, unreliable-with-numbering, and ping handling.
/// One instance binds one UDP socket.
/// </summary>
public sealed class PhotonUdpServer
{
    /// <summary>
    /// Outgoing datagrams are built in a buffer of this size, and the send methods derive their
    /// single-command limits from it: 1200 - 12 - 12 = 1176 bytes for a reliable payload.
    /// </summary>
    public const int Mtu = 1200;
    /// <summary>
    /// Command type values are written as the first byte of each command header and switched on in
    /// HandleCommand.
    /// </summary>
    private const byte CmdAck = 1, CmdConnect = 2, CmdVerifyConnect = 3,
        CmdDisconnect = 4, CmdPing = 5,
        CmdReliable = 6, CmdUnreliable = 7,
        CmdFragment = 8, CmdServerTime = 12;
    private const byte FlagReliable = 0x01, FlagUnsequenced = 0x02;
    /// <summary>
    /// Pings, connect verification and disconnects use this channel, so their sequence numbers stay
    /// apart from application channels.
    /// </summary>
    private const byte ChannelSystem = 0xFF;
    /// <summary>
    /// Both headers are 12 bytes. The packet header holds peer id, flags, command count, sent time
    /// and challenge; the command header holds type, channel, flags, one byte, total length and
    /// sequence.
    /// </summary>
    private const int PacketHeader = 12, CommandHeader = 12;
    /// <summary>
    /// The timeout is measured against LastRecv. MaxRetries bounds the resends of one reliable
    /// command before its peer is dropped.
    /// </summary>
    private const int PeerTimeoutMs = 12_000, PingIntervalMs = 1_000, MaxRetries = 8;

    public readonly int Port;
    public readonly string Name;
    private readonly Socket _sock;
    /// <summary>
    /// Keyed by remote endpoint, so a packet's source address alone selects its peer; both the
    /// receive loop and TickLoop read it.
    /// </summary>
    private readonly ConcurrentDictionary<EndPoint, Peer> _peers = new();
    /// <summary>
    /// Every timestamp in Peer and OutCommand is in milliseconds of this stopwatch.
    /// </summary>
    private readonly Stopwatch _clock = Stopwatch.StartNew();   // monotonic, server "running since boot"
    private readonly Random _rng = new();
    /// <summary>
    /// This value is stamped into every outgoing packet header and echoed back in acks, which is
    /// how RTT samples are taken.
    /// </summary>
    private int ServerTime => (int)_clock.ElapsedMilliseconds;

    /// <summary>Invoked for every complete message, reliable ones in order: (peer, message bytes, wasReliable).</summary>
    public event Action<Peer, byte[], bool>? OnMessage;
    public event Action<Peer>? OnDisconnect;
    public event Action<Peer>? OnConnect;

    // ---- per-channel reliable delivery state ---------------------------------------------

    internal sealed class ChannelState
    {
        /// <summary>
        /// Enqueue increments this for each reliable command. SendReliable reads it to predict the
        /// sequence of the first fragment.
        /// </summary>
        public int ReliableOut;                                 // last sequence we sent
        public int UnreliableIn;                                // last unreliable sequence accepted
        public int ReliableInExpected = 1;                      // first sequence we dispatch
        /// <summary>
        /// Keyed by sequence. Span is how many sequence numbers the entry covers: 1, or the
        /// fragment count of a reassembled message.
        /// </summary>
        public readonly SortedDictionary<int, (byte[] Message, int Span)> Pending = new();   // gap-filled holding area
    }

    internal sealed class OutCommand
    {
        public byte Type, Channel, Flags;
        public byte[] Payload = Array.Empty<byte>();
        public int Seq;
        /// <summary>
        /// FirstSent is set once, on the first flush. LastSent is updated on every flush and drives
        /// the resend timeout.
        /// </summary>
        public long FirstSent, LastSent;
        public int Retries;
        public bool Reliable => (Flags & FlagReliable) != 0;
        public int Length => CommandHeader + Payload.Length;   // header+payload
    }

    /// <summary>A client peer. All mutable state below is guarded by lock(peer).</summary>
    public sealed class Peer
    {
        public readonly EndPoint Remote;
        public readonly short PeerId;
        public int Challenge;                                   // echoed on every packet we send to this peer
        public bool Connected;                                  // Connect received and answered
        public long LastRecv, LastPing, LastSend;
        /// <summary>
        /// Smoothed round-trip estimate in ms. It starts at 200 and feeds the resend timeout in
        /// TickLoop.
        /// </summary>
        public int Rtt = 200;
        public object? Session;                                 // service-owned (game membership etc.)
        internal readonly Dictionary<byte, ChannelState> Channels = new();
        internal readonly List<PendingAck> AckQueue = new();
        internal readonly List<OutCommand> OutQueue = new();
        /// <summary>
        /// Keys come from Key(channel, seq). Ack handling removes entries, and TickLoop resends
        /// whatever remains.
        /// </summary>
        internal readonly Dictionary<long, OutCommand> UnackedBySeq = new();  // reliable commands awaiting ack
        internal readonly Dictionary<long, FragmentSet> Fragments = new();     // partial inbound reassemblies
        /// <summary>
        /// Lets HandleCommand's default branch log each unknown command type once per peer.
        /// </summary>
        internal readonly HashSet<byte> UnknownTypesLogged = new();
        internal readonly TokenBucket InBytes = new(Guard.InBytesPerSec, Guard.InBytesBurst);
        public readonly string Ip;
        internal int UnreliableOutSeq;
        /// <summary>
        /// Set by DropPeer. Once it is true, SendReliable, SendUnreliable and Disconnect return
        /// early.
        /// </summary>
        internal bool Disconnecting;
        public Peer(EndPoint remote, short id) { Remote = remote; PeerId = id; Ip = Guard.IpOf(remote); }
        public override string ToString() => $"{Remote}#{PeerId}";
    }

    /// <summary>
    /// One received reliable command still to be acknowledged. SentTime is the sender's packet
    /// time, echoed back so the sender can measure RTT.
    /// </summary>
    internal struct PendingAck { public byte Channel; public int Seq, SentTime; }
    internal sealed class FragmentSet
    {
        /// <summary>
        /// Count is the expected number of parts and Total the reassembled length. Parts is keyed
        /// by byte offset, so pieces may arrive in any order.
        /// </summary>
        public int Count, Total;
        public readonly SortedDictionary<int, byte[]> Parts = new();
    }

    // ---- lifecycle ------------------------------------------------------------------------

    public PhotonUdpServer(string name, int port)
    {
        Name = name; Port = port;
        _sock = new Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp);
        // Any exception from this socket control call is swallowed, so construction still reaches
        // Bind.
        try { _sock.IOControl(unchecked((int)0x9800000C), new byte[] { 0 }, null); } catch { /* Linux: no-op needed */ }
        _sock.Bind(new IPEndPoint(IPAddress.Any, port));
    }

    public int PeerCount => _peers.Count;
    public IEnumerable<Peer> Peers => _peers.Values;

    public async Task RunAsync(CancellationToken ct)
    {
        Console.WriteLine($"[{Name}] listening on udp/{Port}");
        // One buffer serves every datagram. This works because HandlePacket is finished with the
        // span before the next receive starts.
        var buf = new byte[65536];
        // Maintenance runs alongside the receive loop; both change a peer's state only under
        // lock(peer).
        var tick = Task.Run(() => TickLoop(ct), ct);
        while (!ct.IsCancellationRequested)
        {
            SocketReceiveFromResult r;
            try { r = await _sock.ReceiveFromAsync(buf, SocketFlags.None, new IPEndPoint(IPAddress.Any, 0), ct); }
            catch (OperationCanceledException) { break; }
            catch (SocketException) { continue; }                 // ICMP port-unreachable echo noise
            catch (Exception e) { Console.WriteLine($"[{Name}] recv error: {e.Message}"); continue; }
            try { HandlePacket(r.RemoteEndPoint, buf.AsSpan(0, r.ReceivedBytes)); }
            catch (Exception e) { Console.WriteLine($"[{Name}] packet from {r.RemoteEndPoint} failed: {e}"); }
        }
        await tick;
    }

    // Periodic maintenance: pings, resends, timeouts.
    private async Task TickLoop(CancellationToken ct)
    {
        while (!ct.IsCancellationRequested)
        {
            // The 20 ms period bounds how late a resend or ping can fire. Cancellation ends the
            // loop.
            try { await Task.Delay(20, ct); } catch { break; }
            long now = _clock.ElapsedMilliseconds;
            foreach (var peer in _peers.Values)
            {
                try
                {
                    lock (peer)
                    {
                        // Example: a peer last heard at 5000 is dropped on the first tick after
                        // 17000. The continue then skips its resends and flush.
                        if (now - peer.LastRecv > PeerTimeoutMs)
                        {
                            DropPeer(peer, "timeout");
                            continue;
                        }
                        // Only connected peers are pinged. The reliable ping is acked by the
                        // client, which yields RTT samples for the resend timer.
                        if (peer.Connected && now - peer.LastPing > PingIntervalMs)
                        {
                            peer.LastPing = now;
                            Enqueue(peer, new OutCommand { Type = CmdPing, Channel = ChannelSystem, Flags = FlagReliable });
                        }
                        foreach (var c in peer.UnackedBySeq.Values.ToList())
                        {
                            // Example: Rtt 200 gives 2*200+50 = 450 ms, clamped to 200..2000. It
                            // then doubles per retry up to three times, giving 450, 900, 1800,
                            // then 3600 ms.
                            int rto = Math.Clamp(peer.Rtt * 2 + 50, 200, 2_000) << Math.Min(c.Retries, 3);
                            if (now - c.LastSent < rto) continue;
                            // Retries rises on each expiry, so the ninth expiry, after eight
                            // resends, drops the peer.
                            if (c.Retries++ >= MaxRetries)
                            {
                                DropPeer(peer, "unacked command");
                                break;   // connection abandoned
                            }
                            // The same OutCommand object is requeued, so its Seq and ack key are
                            // unchanged, and Flush refreshes LastSent.
                            peer.OutQueue.Add(c);   // resend (seq kept)
                        }
                        // Still runs after an unacked-command drop above, so whatever was queued
                        // for the peer goes out once more.
                        Flush(peer);
                    }
                }
                catch (Exception e) { Console.WriteLine($"[{Name}] tick {peer}: {e.Message}"); }
            }
        }
    }

    // ---- receive path ---------------------------------------------------------------------

    private void HandlePacket(EndPoint from, ReadOnlySpan<byte> pkt)
    {
        if (pkt.Length < PacketHeader) return;
        // bytes 0-1 peer id, 2 flags, 3 command count, 4-7 sent time, 8-11 challenge
        int count = pkt[3];
        int sentTime = BinaryPrimitives.ReadInt32BigEndian(pkt[4..]);
        int challenge = BinaryPrimitives.ReadInt32BigEndian(pkt[8..]);

        // Lookup uses the endpoint only; the peer id in header bytes 0-1 is never read.
        if (!_peers.TryGetValue(from, out var peer))
        {
            // Unknown source: only a Connect handshake may create a peer.
            if (pkt.Length < PacketHeader + CommandHeader || pkt[PacketHeader] != CmdConnect) return;
            string ip = Guard.IpOf(from);
            if (Guard.IsBanned(ip)) return;
            if (!Guard.AllowConnect(ip))
            {
                Guard.BanIp(ip, $"more than {Guard.ConnectsPerIpPer10s} connects in 10s on {Name}");
                return;
            }
            if (_peers.Values.Count(p => p.Ip == ip) >= Guard.MaxPeersPerIp)
            {
                Console.WriteLine($"[{Name}] connect from {from} refused: {Guard.MaxPeersPerIp} peers already from {ip}");
                return;
            }
            short id;
            // Draws an id in 1..32766, redrawing until no current peer holds it.
            do { id = (short)_rng.Next(1, short.MaxValue); } while (_peers.Values.Any(p => p.PeerId == id));
            // The challenge from the Connect packet is fixed for the session. Later packets
            // carrying another value are dropped before LastRecv is refreshed, so they cannot keep
            // the peer alive.
            // LastRecv starts at the connect, so the timeout check can't drop it before the lock below.
            peer = new Peer(from, id) { Challenge = challenge, LastRecv = _clock.ElapsedMilliseconds };
            // The peer is added before the lock below, so TickLoop may already see it.
            _peers[from] = peer;
            Console.WriteLine($"[{Name}] connect from {from} -> peer {id}");
        }
        else if (challenge != peer.Challenge)
        {
            // Every packet of a session carries the challenge the peer connected with.
            return;
        }

        lock (peer)
        {
            long now = _clock.ElapsedMilliseconds;
            peer.LastRecv = now;
            // LastRecv is refreshed before the budget check, so an over-budget peer does not time
            // out. The flood branch below bans and drops it instead.
            if (!peer.InBytes.Take(pkt.Length, now))           // per-peer inbound cap, byte-accurate
            {
                if (peer.InBytes.DroppedSince == 1)
                    Console.WriteLine($"[{Name}] {peer} over {Guard.InBytesPerSec} B/s inbound - dropping packets");
                // The kick happens only once now minus ViolatingSinceMs exceeds FloodKickAfterSec
                // seconds.
                if (now - peer.InBytes.ViolatingSinceMs > Guard.FloodKickAfterSec * 1000L)
                {
                    Guard.BanIp(peer.Ip, $"inbound flood on {Name} ({peer.InBytes.Dropped} packets dropped)");
                    DropPeer(peer, "inbound flood");
                }
                return;
            }
            int pos = PacketHeader;
            // Example: a 40-byte packet holds the 12-byte header plus one command of length 28 (12
            // header + 16 body). pos moves from 12 to 40, so no further header fits and the loop
            // ends.
            for (int i = 0; i < count && pos + CommandHeader <= pkt.Length; i++)
            {
                byte type = pkt[pos];
                byte channel = pkt[pos + 1];
                byte flags = pkt[pos + 2];
                int length = BinaryPrimitives.ReadInt32BigEndian(pkt[(pos + 4)..]);
                int seq = BinaryPrimitives.ReadInt32BigEndian(pkt[(pos + 8)..]);
                // length includes the command header. Values under 12, or values running past the
                // packet end, abandon the rest of the packet.
                if (length < CommandHeader || pos + length > pkt.Length) break;
                var body = pkt.Slice(pos + CommandHeader, length - CommandHeader);
                HandleCommand(peer, type, channel, flags, seq, sentTime, body);
                pos += length;
            }
            // Sends the acks queued by HandleCommand, together with any replies, in one pass.
            Flush(peer);
        }
    }

    private void HandleCommand(Peer peer, byte type, byte channel, byte flags, int seq, int sentTime, ReadOnlySpan<byte> body)
    {
        // Every reliable-flagged command is acked before its body is checked, even duplicates and
        // malformed ones, so the sender stops resending. Acks themselves are never acked.
        if ((flags & FlagReliable) != 0 && type != CmdAck)
            peer.AckQueue.Add(new PendingAck { Channel = channel, Seq = seq, SentTime = sentTime });

        switch (type)
        {
            case CmdAck:
            {
                if (body.Length < 8) return;
                int ackSeq = BinaryPrimitives.ReadInt32BigEndian(body);
                int ackSentTime = BinaryPrimitives.ReadInt32BigEndian(body[4..]);
                // Only the first ack of a command gives an RTT sample, because duplicate acks find
                // nothing to remove.
                if (peer.UnackedBySeq.Remove(Key(channel, ackSeq), out _))
                {
                    int sample = ServerTime - ackSentTime;
                    // Example: Rtt 200 and a 120 ms sample give (1400 + 120) / 8 = 190. Samples
                    // outside 0..4999 ms are ignored.
                    if (sample >= 0 && sample < 5_000) peer.Rtt = (peer.Rtt * 7 + sample) / 8;   // EWMA
                }
                break;
            }
            case CmdConnect:
            {
                // The 32-byte reply holds the client's first 32 body bytes when present, zeros
                // otherwise. The peer id goes in bytes 0-1 and bytes 12-31 are cleared.
                var response = new byte[32];
                if (body.Length >= 32) body[..32].CopyTo(response);
                BinaryPrimitives.WriteInt16BigEndian(response, peer.PeerId);
                for (int i = 12; i < 32; i++) response[i] = 0;     // reset increments
                // Connected guards OnConnect, so it fires once per peer even if the client repeats
                // Connect.
                if (!peer.Connected)
                {
                    peer.Connected = true;
                    peer.LastPing = _clock.ElapsedMilliseconds;
                    Enqueue(peer, new OutCommand { Type = CmdVerifyConnect, Channel = ChannelSystem, Flags = FlagReliable, Payload = response });
                    OnConnect?.Invoke(peer);
                }
                // a duplicate Connect is simply acked, no state change
                break;
            }
            case CmdDisconnect:
                // No Disconnect is sent back. The ack queued above still goes out in the Flush
                // that follows the command loop.
                DropPeer(peer, "client disconnect");
                break;
            case CmdPing:
            case CmdServerTime:
                break;                                  // ack is enough
            case CmdReliable:
                // The body is copied because the span points into the shared receive buffer.
                DeliverReliable(peer, channel, seq, body.ToArray());
                break;
            case CmdUnreliable:
            {
                if (body.Length < 4) return;
                int u = BinaryPrimitives.ReadInt32BigEndian(body);
                var state = Channel(peer, channel);
                // Example: after accepting 7, a late 5 or a repeated 7 is discarded and 8 is
                // accepted. Gaps are allowed, since nothing is held back.
                if (u <= state.UnreliableIn) break;     // stale datagram, drop silently
                state.UnreliableIn = u;
                Dispatch(peer, body[4..].ToArray(), reliable: false);
                break;
            }
            case CmdFragment:
            {
                // The body holds start sequence, fragment count, fragment index, total length and
                // byte offset, four bytes each, with data from byte 20. The index at bytes 8-11 is
                // not read.
                if (body.Length < CommandHeader + 8) return;
                int startSeq = BinaryPrimitives.ReadInt32BigEndian(body);
                int fragCount = BinaryPrimitives.ReadInt32BigEndian(body[4..]);
                int totalLen = BinaryPrimitives.ReadInt32BigEndian(body[12..]);
                int offset = BinaryPrimitives.ReadInt32BigEndian(body[16..]);
                long key = Key(channel, startSeq);
                // Any out-of-range header bans the IP and drops the peer, rather than skipping the
                // fragment.
                if (totalLen <= 0 || totalLen > Guard.MaxFragmentTotal || fragCount <= 0
                    || fragCount > Guard.MaxFragmentTotal / 64 || offset < 0 || offset >= totalLen)
                {
                    Guard.BanIp(peer.Ip, $"bad fragment header on {Name} (total {totalLen}, count {fragCount}, offset {offset})");
                    DropPeer(peer, "bad fragment");
                    break;
                }
                if (!peer.Fragments.TryGetValue(key, out var f))
                {
                    // A fragment of a set already delivered or held (its ack was lost) is only acked.
                    if (startSeq < Channel(peer, channel).ReliableInExpected || Channel(peer, channel).Pending.ContainsKey(startSeq)) break;
                    if (peer.Fragments.Count >= Guard.MaxFragmentSets)
                    {
                        DropPeer(peer, "too many partial fragments");
                        break;
                    }
                    peer.Fragments[key] = f = new FragmentSet { Count = fragCount, Total = totalLen };
                }
                // Because Parts is keyed by offset, a resent fragment overwrites its earlier copy
                // and does not raise the count.
                f.Parts[offset] = body[20..].ToArray();
                if (f.Parts.Count < f.Count) break;
                peer.Fragments.Remove(key);
                var assembled = new byte[f.Total];
                int at = 0;
                // Parts are copied in ascending offset order, each clipped to the room left in the
                // buffer.
                foreach (var part in f.Parts.Values) { Buffer.BlockCopy(part, 0, assembled, at, Math.Min(part.Length, assembled.Length - at)); at += part.Length; }
                // Delivered under the first fragment's sequence with span fragCount, so the window
                // moves past every sequence the fragments used. Example: fragments 10, 11 and 12
                // move ReliableInExpected from 10 to 13.
                DeliverReliable(peer, channel, startSeq, assembled, span: fragCount);
                break;
            }
            default:
                // Unknown command type: ignore it. One type per peer is logged so new ones stand out.
                if (peer.UnknownTypesLogged.Add(type))
                    Console.WriteLine($"[{Name}] {peer} sent command type {type} (channel {channel}, flags {flags}, {body.Length} bytes) - not handled, dropped");
                break;
        }
    }

    /// <summary>
    /// Puts the channel in the upper 32 bits and the sequence, as unsigned, in the lower 32, so
    /// equal sequences on different channels never collide. Example: channel 1, seq 5 gives
    /// 0x1_0000_0005.
    /// </summary>
    private static long Key(byte channel, int seq) => ((long)channel << 32) | (uint)seq;

    /// <summary>
    /// Creates channel state on first use, so any channel byte a peer sends gets its own counters.
    /// </summary>
    private ChannelState Channel(Peer p, byte c)
        => p.Channels.TryGetValue(c, out var s) ? s : (p.Channels[c] = new ChannelState());

    private void DeliverReliable(Peer peer, byte channel, int seq, byte[] message, int span = 1)
    {
        var state = Channel(peer, channel);
        // Example with ReliableInExpected 1: seq 3 is held. Seq 1 is then dispatched and moves
        // expected to 2, with 3 still held. Seq 2 then dispatches and releases 3, leaving expected
        // at 4.
        if (seq < state.ReliableInExpected) return;             // duplicate (our ack was lost)
        if (seq > state.ReliableInExpected)                     // out of order: hold until the gap fills
        {
            if (state.Pending.Count >= Guard.MaxPendingReliable)
            {
                DropPeer(peer, "reliable window overflow");   // don't trust a peer with unbounded holes
                return;
            }
            state.Pending[seq] = (message, span);
            return;
        }
        state.ReliableInExpected = seq + span;
        Dispatch(peer, message, reliable: true);
        // Drains held messages only while the lowest held sequence equals the next expected one.
        while (state.Pending.Count > 0)
        {
            var next = state.Pending.First();
            if (next.Key != state.ReliableInExpected) break;
            state.Pending.Remove(next.Key);
            state.ReliableInExpected += next.Value.Span;
            Dispatch(peer, next.Value.Message, reliable: true);
        }
    }

    private void Dispatch(Peer peer, byte[] message, bool reliable)
    {
        if (message.Length == 0) return;
        // Handler exceptions are logged here, so one failing handler cannot abort the packet's
        // remaining commands.
        try { OnMessage?.Invoke(peer, message, reliable); }
        catch (Exception e) { Console.WriteLine($"[{Name}] handler error for {peer}: {e}"); }
    }

    // ---- send path ------------------------------------------------------------------------

    /// <summary>Queue a reliable, in-order delivery of one complete message for a client.</summary>
    public void SendReliable(Peer peer, byte[] message, byte channel = 0)
    {
        lock (peer)
        {
            if (peer.Disconnecting) return;
            // Largest message that fits one command in a datagram; larger ones are split
            // into fragments that each carry a 20-byte fragment header.
            const int single = Mtu - PacketHeader - CommandHeader;
            // Example: with Mtu 1200, messages of up to 1176 bytes go as one reliable command.
            if (message.Length <= single)
            {
                Enqueue(peer, new OutCommand { Type = CmdReliable, Channel = channel, Flags = FlagReliable, Payload = message });
                return;
            }
            // Example: each fragment carries up to 1156 bytes, so 3000 bytes make (3000 + 1155) /
            // 1156 = 3 parts. They sit at offsets 0, 1156 and 2312, with lengths 1156, 1156 and
            // 688.
            const int fragment = single - 20;
            int parts = (message.Length + fragment - 1) / fragment;
            // Each Enqueue below takes the next reliable sequence, so the fragments get startSeq,
            // startSeq+1 and so on. This holds because the whole loop runs under lock(peer).
            int startSeq = Channel(peer, channel).ReliableOut + 1;
            for (int i = 0; i < parts; i++)
            {
                int start = i * fragment;
                int len = Math.Min(fragment, message.Length - start);
                var frame = new byte[20 + len];
                BinaryPrimitives.WriteInt32BigEndian(frame, startSeq);
                BinaryPrimitives.WriteInt32BigEndian(frame.AsSpan(4), parts);
                BinaryPrimitives.WriteInt32BigEndian(frame.AsSpan(8), i);
                BinaryPrimitives.WriteInt32BigEndian(frame.AsSpan(12), message.Length);
                BinaryPrimitives.WriteInt32BigEndian(frame.AsSpan(16), start);
                Buffer.BlockCopy(message, start, frame, 20, len);
                Enqueue(peer, new OutCommand { Type = CmdFragment, Channel = channel, Flags = FlagReliable, Payload = frame });
            }
        }
    }

    /// <summary>Queue an unreliable datagram (best effort, but sequenced: stale ones are discarded on arrival).</summary>
    public void SendUnreliable(Peer peer, byte[] message, byte channel = 0)
    {
        lock (peer)
        {
            if (peer.Disconnecting) return;
            // Four payload bytes hold the unreliable sequence, leaving 1172 bytes for the message.
            const int max = Mtu - PacketHeader - CommandHeader - 4;
            // Messages too large for one datagram fall back to reliable fragments.
            if (message.Length > max) { SendReliable(peer, message, channel); return; }
            var frame = new byte[4 + message.Length];
            // The counter is per peer and its first value is 1, above the receiver's initial
            // UnreliableIn of 0.
            BinaryPrimitives.WriteInt32BigEndian(frame, ++peer.UnreliableOutSeq);
            Buffer.BlockCopy(message, 0, frame, 4, message.Length);
            Enqueue(peer, new OutCommand { Type = CmdUnreliable, Channel = channel, Flags = 0, Payload = frame });
        }
    }

    /// <summary>Graceful disconnect: flush, tell the client, drop state.</summary>
    public void Disconnect(Peer peer, string why)
    {
        lock (peer)
        {
            if (peer.Disconnecting) return;
            // Without the reliable flag it gets no sequence of its own and is sent only once.
            Enqueue(peer, new OutCommand { Type = CmdDisconnect, Channel = ChannelSystem, Flags = FlagUnsequenced });
            // Flushed before DropPeer sets Disconnecting, so the command leaves while the peer is
            // still being served.
            Flush(peer);
            DropPeer(peer, why);
        }
    }

    private void Enqueue(Peer peer, OutCommand c)
    {
        var state = Channel(peer, c.Channel);
        if (c.Reliable)
        {
            // Reliable commands take the next channel sequence and stay in UnackedBySeq until
            // their ack arrives.
            c.Seq = ++state.ReliableOut;
            peer.UnackedBySeq[Key(c.Channel, c.Seq)] = c;
        }
        else c.Seq = state.ReliableOut;        // unreliable: carries last reliable seq
        peer.OutQueue.Add(c);
    }

    /// <summary>Pack queued acks and commands into MTU datagrams and send them.</summary>
    private void Flush(Peer peer)
    {
        // When both queues are empty, nothing is sent and LastSend is left unchanged.
        if (peer.AckQueue.Count == 0 && peer.OutQueue.Count == 0) return;
        long now = _clock.ElapsedMilliseconds;
        var pkt = new byte[Mtu];
        int pos = PacketHeader;
        int n = 0;
        void WriteCmd(byte type, byte channel, byte flags, int seq, ReadOnlySpan<byte> payload)
        {
            int len = CommandHeader + payload.Length;
            // A command that would overrun the MTU first sends the current packet, so it starts a
            // new one.
            if (pos + len > Mtu) Send();
            pkt[pos + 0] = type; pkt[pos + 1] = channel; pkt[pos + 2] = flags; pkt[pos + 3] = 4;
            BinaryPrimitives.WriteInt32BigEndian(pkt.AsSpan(pos + 4), len);
            BinaryPrimitives.WriteInt32BigEndian(pkt.AsSpan(pos + 8), seq);
            payload.CopyTo(pkt.AsSpan(pos + CommandHeader));
            pos += len; n++;
            // The command count is one byte, so a packet is closed after 255 commands.
            if (n == 255) Send();
        }
        void Send()
        {
            if (n == 0) return;
            BinaryPrimitives.WriteInt16BigEndian(pkt, 0);       // peer id 0
            pkt[2] = 0; pkt[3] = (byte)n;
            // Every datagram carries the current server time, which the client echoes in its acks.
            BinaryPrimitives.WriteInt32BigEndian(pkt.AsSpan(4), ServerTime);
            BinaryPrimitives.WriteInt32BigEndian(pkt.AsSpan(8), peer.Challenge);
            try { _sock.SendTo(pkt, 0, pos, SocketFlags.None, peer.Remote); }
            catch (Exception e) { Console.WriteLine($"[{Name}] send to {peer} failed: {e.Message}"); }
            // Resetting pos and n lets WriteCmd continue into a fresh packet in the same buffer.
            pos = PacketHeader; n = 0;
        }

        // Acks first, then the commands in queue order.
        foreach (var a in peer.AckQueue)
        {
            Span<byte> payload = stackalloc byte[8];
            BinaryPrimitives.WriteInt32BigEndian(payload, a.Seq);
            BinaryPrimitives.WriteInt32BigEndian(payload[4..], a.SentTime);
            // Acks carry sequence 0 in their header; the acked sequence and echoed time travel in
            // the 8-byte payload.
            WriteCmd(CmdAck, a.Channel, 0, 0, payload);
        }
        peer.AckQueue.Clear();
        foreach (var c in peer.OutQueue)
        {
            // FirstSent keeps the first send time across resends, while LastSent restarts the
            // resend timer.
            if (c.Reliable) { if (c.FirstSent == 0) c.FirstSent = now; c.LastSent = now; }
            WriteCmd(c.Type, c.Channel, c.Flags, c.Seq, c.Payload);
        }
        peer.OutQueue.Clear();
        Send();
        peer.LastSend = now;
    }

    /// <summary>Ban the peer's IP, tell the peer, and disconnect it.</summary>
    public void Kick(Peer peer, string why, int? banSeconds = null)
    {
        // The ban is recorded first, even when the peer has already been dropped.
        Guard.BanIp(peer.Ip, $"{why} on {Name}", banSeconds);
        lock (peer) Disconnect(peer, why);
    }

    private void DropPeer(Peer peer, string why)
    {
        // The first call removes the peer and raises OnDisconnect; later calls return at once.
        // Queues and channel state are left as they are.
        if (peer.Disconnecting) return;
        peer.Disconnecting = true;
        // Removal is by endpoint, so a later Connect from the same address creates a new Peer.
        _peers.TryRemove(peer.Remote, out _);
        Console.WriteLine($"[{Name}] {peer} gone ({why})");
        try { OnDisconnect?.Invoke(peer); }
        catch (Exception e) { Console.WriteLine($"[{Name}] disconnect handler: {e}"); }
    }
}
