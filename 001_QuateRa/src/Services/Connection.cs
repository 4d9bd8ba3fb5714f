using System.Text;
using QuateRa.Net;
using QuateRa.Protocol;
using B = QuateRa.Protocol.GpBinary16;
using B18 = QuateRa.Protocol.GpBinary18;

namespace QuateRa.Services;

/// <summary>
/// One client, on one of the three servers. Keeps the Photon state that lives outside the message:
/// whether the peer asked for the 1.8 wire format, the key it negotiated, and what it says it is.
/// </summary>
public sealed class Connection
{
    public readonly PhotonUdpServer Server;
    public readonly PhotonUdpServer.Peer Peer;
    public bool InitDone;
    public bool Proto18;
    public PhotonCrypto? Crypto;
    public string AppName = "";
    public string? UserId;
    public string NickName = "";
    public Room? Room;
    public Actor? Actor;
    public bool InLobby;
    public long Sent, Received;

    /// <summary>When the connection was accepted.</summary>
    public readonly DateTime ConnectedAt = DateTime.UtcNow;

    /// <summary>Every operation counts, whatever it is: this part is cheap however busy the player is.</summary>
    public readonly TokenBucket Ops = new(Guard.OpsPerSec, Guard.OpsBurst);

    /// <summary>Bytes in the events this connection sends, which is where the weight is. An operation that produces no
    /// event, or one whose event goes to a room with nobody in it, produces no charge against this.</summary>
    public readonly TokenBucket EventBytes = new(Guard.EventBytesPerSec, Guard.EventBytesBurst);

    public Connection(PhotonUdpServer server, PhotonUdpServer.Peer peer) { Server = server; Peer = peer; }

    public string Tag => $"{Server.Name}:{Peer}{(UserId != null ? " u" + UserId : "")}{(Actor != null ? " a" + Actor.Nr : "")}";

    // ---- sending ---------------------------------------------------------------------------------

    public void SendResponse(byte opCode, short rc, string? debug, Dictionary<byte, object?> p, bool reliable = true)
    {
        Send(Proto18 ? B18.OperationResponseMessage(opCode, rc, debug, p) : B.OperationResponseMessage(opCode, rc, debug, p), reliable);
    }
    public void SendResponse(byte opCode, Dictionary<byte, object?> p)
        => SendResponse(opCode, 0, null, p);
    public void SendError(byte opCode, short rc, string debug)
        => SendResponse(opCode, rc, debug, new());
    public void SendEvent(byte code, Dictionary<byte, object?> p, bool reliable = true)
        => Send(Proto18 ? B18.EventMessage(code, p) : B.EventMessage(code, p), reliable);

    public void Send(byte[] message, bool reliable = true)
    {
        Sent++;
        if (reliable) Server.SendReliable(Peer, message);
        else Server.SendUnreliable(Peer, message);
    }

    public void Disconnect(string why) => Server.Disconnect(Peer, why);

    /// <summary>
    /// Charge for something this connection is about to do, `payloadBytes` of it. Returns false and drops it when the connection is over budget, and
    /// kicks it when that happens often enough.
    /// </summary>
    public bool Charge(int payloadBytes, string what)
    {
        long now = Environment.TickCount64;
        // The op token is spent even when the byte bucket then refuses. Byte costs are only
        // charged when an op token was taken. A payload of zero or less is never charged for
        // bytes.
        bool ok = Ops.Take(1, now) && (payloadBytes <= 0 || EventBytes.Take(payloadBytes, now));
        if (ok) return true;

        // When both buckets have dropped something, the ops bucket is reported and judged for the
        // kick.
        var bucket = Ops.DroppedSince > 0 ? Ops : EventBytes;
        // Only the first drop of a run is logged, so a flood doesn't flood the log as well.
        if (bucket.DroppedSince == 1)
            Log.Warn($"{Tag}: over budget ({what}) - dropping (ops {Guard.OpsPerSec}/s, event bytes {Guard.EventBytesPerSec}/s)");
        // Past the threshold every further refused charge calls Kick again, and the request is
        // still refused.
        if (bucket.DroppedSince >= Guard.OpKickAfter)
        {
            Log.Warn($"{Tag}: kicked - {bucket.Dropped} operations dropped, {bucket.DroppedSince} in a row ({what})");
            Server.Kick(Peer, "operation flood", Guard.OpFloodBanSec);
        }
        return false;
    }

    // ---- receiving -------------------------------------------------------------------------------

    /// <summary>
    /// Parse one datagram into its message type, opcode and parameters. Handles the three message
    /// types the client uses and the encrypted operations that come after the key exchange.
    /// </summary>
    /// <returns>null when the caller has nothing to do (init was answered, crypto was set up).</returns>
    public GpBinary16.OperationRequest? Decode(byte[] message, out bool encryptedRequest)
    {
        encryptedRequest = false;
        // Counts every datagram, including malformed ones; Sent counts messages, not bytes.
        Received++;
        // Needs the magic byte plus the type byte; anything shorter or with another first byte is
        // dropped.
        if (message.Length < 2 || message[0] != B.Magic)
        {
            Log.Warn($"{Tag}: bad message magic {(message.Length > 0 ? message[0] : 0):x2}");
            return null;
        }
        byte raw = message[1];
        // The high bit flags encryption and the low seven bits carry the type, so 0x86 is an
        // encrypted type 6.
        bool encrypted = (raw & B.EncryptedFlag) != 0;
        byte type = (byte)(raw & 0x7F);
        var rest = message.AsSpan(2);

        // Init is handled before the encryption check, so an encryption flag on it is ignored.
        if (type == B.MsgInit)
        {
            // A payload shorter than two bytes falls back to the 1.6 format.
            Proto18 = rest.Length >= 2 && rest[1] >= 8;
            // Needs 7 + 32 = 39 bytes for the name field; trailing NULs are trimmed, and a shorter
            // payload leaves the name empty.
            AppName = rest.Length >= 39 ? Encoding.ASCII.GetString(rest.Slice(7, 32)).TrimEnd('\0') : "";
            InitDone = true;
            // Always built with the 1.6 writer, whatever format was just chosen.
            Send(B.InitResponse());
            Log.Info($"{Tag}: init app='{AppName}' protocol 1.{(Proto18 ? 8 : 6)}");
            return null;
        }

        byte[] plain;
        if (encrypted)
        {
            if (Crypto == null) { Log.Warn(Tag + ": encrypted message before key exchange"); return null; }

            // Take the first candidate decryption that reads as an operation request.
            byte[]? candidate = Crypto.TryDecryptAdaptive(rest.ToArray(), LooksLikeOperation);
            if (candidate == null) { Log.Warn($"{Tag}: could not decrypt message type {type} ({rest.Length} bytes) - no candidate key parsed"); return null; }
            plain = candidate;
            encryptedRequest = true;
        }
        else
        {
            plain = rest.ToArray();
        }

        if (type == B.MsgInternalOperationRequest)
        {
            var op = ReadOp(plain);
            // Key exchange.
            if (op.Code == 0)
            {
                // Every key exchange replaces the previous key. Without a byte-array parameter 1,
                // no shared key is derived, but the public key is still sent.
                Crypto = new PhotonCrypto();
                if (op.Params.TryGetValue(1, out var k) && k is byte[] clientKey)
                    Crypto.DeriveSharedKey(clientKey);
                var p = new Dictionary<byte, object?> { [1] = Crypto.PublicKey };
                Send(Proto18 ? B18.OperationResponseMessage(0, 0, null, p, true)
                             : B.OperationResponseMessage(0, 0, null, p, true));
                Log.Info(Tag + ": key exchange done");
            }
            else if (op.Code == 1)
            {
                // Answered with the request's own parameters.
                Send(Proto18 ? B18.OperationResponseMessage(op.Code, 0, null, op.Params, true)
                             : B.OperationResponseMessage(op.Code, 0, null, op.Params, true));
            }
            else Log.Warn($"{Tag}: internal op {op.Code} ignored");
            return null;
        }
        else if (type == B.MsgOperationRequest)
        {
            return ReadOp(plain);
        }
        Log.Warn($"{Tag}: unexpected message type {type}");
        return null;
    }

    private GpBinary16.OperationRequest ReadOp(byte[] plain)
    {
        var o = Proto18 ? B18.ReadOperationRequest(plain) : B.ReadOperationRequest(plain);
        // The length after decryption, not the length on the wire.
        o.PayloadBytes = plain.Length;
        return o;
    }

    /// <summary>True when `b` reads as an operation request with a plausible number of parameters. Used to decide which of the
    /// candidate decryption keys is the right one for this request.</summary>
    private bool LooksLikeOperation(byte[] b)
    {
        // A parse exception counts as "not an operation", so a wrong key never throws out of here.
        try { return ReadOp(b).Params.Count <= 64; } catch { return false; }
    }
}
