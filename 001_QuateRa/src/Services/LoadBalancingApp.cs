/*
 * Dispatches Photon operation requests that arrive on a UDP server, acting as either the master or
 * the game server depending on Role. The constructor hooks the server's connect, message and
 * disconnect events and attaches a Connection session to each peer. OnMessage decodes a request
 * and hands it to Handle, which serves region lookup and authentication to anyone but requires a
 * UserId for every other op. Authenticated ops then go to HandleMaster or GameService. On the
 * master, create, join and random-join are answered with the game server address and a freshly
 * minted secret, and the game server later verifies that secret during its own authentication.
 * Room state is read from the shared Rooms registry while holding each room's Sync lock.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Text.Json;
using QuateRa.Net;
using QuateRa.Protocol;

namespace QuateRa.Services;

/// <summary>
/// Handles Photon LoadBalancing operations. Used by the Master and Game servers (the latter
/// authenticates with the short secret minted by the master).
/// </summary>
public sealed class LoadBalancingApp {
    public readonly Role Role;
    public readonly PhotonUdpServer Server;
    public readonly string PublicHost;
    public readonly int MasterPort;
    public readonly int GamePort;
    private static readonly object AppStatsSync = new();

    public LoadBalancingApp(Role role, PhotonUdpServer server, string publicHost, int masterPort, int gamePort) {
        Role = role;
        Server = server;
        PublicHost = publicHost;
        MasterPort = masterPort;
        GamePort = gamePort;
        // Each new peer gets a Connection as its session, and OnMessage also creates one if the
        // session is missing or is not a Connection.
        server.OnConnect += peer => peer.Session = new Connection(server, peer);
        server.OnMessage += OnMessage;
        server.OnDisconnect += OnDisconnect;
    }

    private static Connection C(PhotonUdpServer.Peer p) => (Connection)(p.Session ??= null!);

    private void OnMessage(PhotonUdpServer.Peer peer, byte[] message, bool reliable) {
        var c = (peer.Session as Connection) ?? (Connection)(peer.Session = new Connection(Server, peer));
        GpBinary16.OperationRequest? op;
        try {
            op = c.Decode(message, out _);
        } catch (Exception ex) {
            // Only the first 48 bytes are hex-logged; Math.Min keeps the slice in range for
            // shorter messages.
            Log.Warn($"{c.Tag}: decode failed: {ex.Message} [{Convert.ToHexString(message.AsSpan(0, Math.Min(48, message.Length)))}]");
            return;
        }

        // A null result means the decoder produced no operation request, so there is nothing to
        // dispatch.
        if (op == null) return;

        if (Log.Debug) Log.Dbg($"{c.Tag} <- op {op.Code} {DescribeParams(op.Params)}");
        try {
            Handle(c, op, reliable);
        } catch (Exception ex) {
            Log.Warn($"{c.Tag}: op {op.Code} failed: {ex}");
            c.SendError(op.Code, -1, ex.Message);
        }
    }

    private void OnDisconnect(PhotonUdpServer.Peer peer) {
        if (peer.Session is not Connection c) return;
        // Only a game-role connection that is in a room is reported to GameService; master
        // disconnects need no cleanup here.
        if (Role == Role.Game && c.Room != null) GameService.OnConnectionLost(c);
    }

    private void Handle(Connection c, GpBinary16.OperationRequest op, bool reliable) {
        switch (op.Code) {
            // Region lookup (220) and authentication (230/231) are the only ops accepted before
            // UserId is set.
            case 220:
                HandleGetRegions(c, op);
                return;
            case 230 or 231:
                HandleAuthenticate(c, op);
                return;
        }

        if (c.UserId == null) {
            c.SendError(op.Code, -3, "Not authenticated");
            return;
        }

        // Outside the game role each op is charged at cost 0; when Charge returns false the op is
        // dropped with no reply sent from here.
        if (Role != Role.Game && !c.Charge(0, $"op {op.Code}")) return;

        switch (Role) {
            case Role.Master: HandleMaster(c, op); break;
            case Role.Game: GameService.Handle(c, op, reliable); break;
            // Any role other than Master or Game refuses authenticated ops with -2.
            default: c.SendError(op.Code, -2, "Not on this server"); break;
        }
    }

    // ---- Master: op 220 ----

    private void HandleGetRegions(Connection c, GpBinary16.OperationRequest op) {
        // Advertises a single region, "us", whose address is this master's public host and port.
        c.SendResponse(220, new Dictionary<byte, object> {
            [210] = new[] { "us" },
            [230] = new[] { $"{PublicHost}:{MasterPort}" },
        });
    }

    // ---- Authentication ----

    private void HandleAuthenticate(Connection c, GpBinary16.OperationRequest op) {
        string? userId = null;
        string nickname = "";

        if (Role == Role.Master) {
            // The token arrives in 216 or 214, possibly prefixed with "token=" or wrapped in JSON.
            string? effective = null;
            // Tries 216 before 214 and stops at the first candidate that validates. Example: 214 =
            // "token={\"accessToken\":\"abc\"}" has its 6-char prefix stripped, is parsed as JSON,
            // and yields "abc".
            foreach (byte key in new byte[] { 216, 214 }) {
                var raw = op.Params.GetValueOrDefault(key);
                // Byte-array parameters are read as UTF-8 text; any other type yields null and the
                // key is skipped.
                string? token = raw as string ?? (raw is byte[] bytes ? Encoding.UTF8.GetString(bytes) : null);
                if (string.IsNullOrEmpty(token)) continue;
                if (token.StartsWith("token=")) token = token[6..];
                if (token.StartsWith("{")) {
                    try {
                        // Unparseable JSON is ignored and the token keeps its unwrapped text.
                        using var doc = JsonDocument.Parse(token);
                        if (doc.RootElement.TryGetProperty("accessToken", out var at))
                            token = at.GetString() ?? token;
                    } catch { }
                }

                if (Tokens.ValidateCampusJwt(token) != null) {
                    effective = token;
                    break;
                }

                // Keeps the first non-empty candidate even when it fails validation, so the
                // rejection log can say "invalid" instead of "absent".
                effective ??= token;
            }

            // Validation runs again on the chosen candidate, which is null when neither key held a
            // token.
            var validated = Tokens.ValidateCampusJwt(effective);
            if (validated != null) {
                userId = validated.Value.Item1;
            } else if (op.Params.GetValueOrDefault((byte)225) is string idField
                       && idField.Length > 0 && AllowUnsignedUserId) {
                // Falls back to a non-empty string in 225 as the user id only when
                // AllowUnsignedUserId is set.
                userId = idField;
            }

            if (userId == null) {
                Log.Warn($"{c.Tag}: authentication rejected (token {(effective == null ? "absent" : "invalid")})");
                // Only the length of 214 is logged, never its content.
                if (op.Params.GetValueOrDefault((byte)214) is byte[] dbg)
                    Log.Warn($"{c.Tag}: 214 length=" + dbg.Length);
                c.SendError(op.Code, 32755, "Invalid token");
                return;
            }

            // On the master the nickname comes from 209; on the game server it comes from the
            // validated secret.
            nickname = op.Params.GetValueOrDefault((byte)209) as string ?? "";
        } else {
            // Game server: verify the token minted for us by the master.
            var validated = Tokens.ValidateSecret(op.Params.GetValueOrDefault((byte)221) as string);
            if (validated == null) {
                Log.Warn($"{c.Tag}: bad secret on {Role}");
                c.SendError(op.Code, 32767, "Invalid secret");
                return;
            }

            userId = validated.Value.Item1;
            nickname = validated.Value.Item2;
        }

        // Setting UserId is what lets later ops pass the authentication check in Handle.
        c.UserId = userId;
        c.NickName = nickname ?? "";
        // A new secret is minted on every successful authentication and carries the user id and
        // nickname that ValidateSecret returns on the game server.
        var secret = Tokens.MintSecret(userId, c.NickName);
        var resp = new Dictionary<byte, object> {
            [221] = secret,
            [225] = userId,
        };
        // Only the master includes its own address in the reply.
        if (Role == Role.Master) resp[230] = $"{PublicHost}:{MasterPort}";
        c.SendResponse(op.Code, resp);
        Log.Info($"{c.Tag}: authenticated on {Role} (app '{c.AppName}')");

        // The stats event is sent after the authentication response, so the client receives them
        // in that order.
        if (Role == Role.Master) SendAppStats(c);
    }

    private void SendAppStats(Connection c) {
        // Sends unreliably: 227 is the server's peer count, 229 is the active actors summed over
        // all rooms, and 228 is the room count.
        c.SendEvent(226, new Dictionary<byte, object> {
            [227] = Server.PeerCount,
            [229] = Rooms.All().Sum(r => r.ActiveCount),
            [228] = Rooms.Count,
        }, reliable: false);
    }

    // ---- Master ----

    private void HandleMaster(Connection c, GpBinary16.OperationRequest op) {
        switch (op.Code) {
            case 229: {
                // Lobby membership is tracked as a flag on the connection.
                c.InLobby = true;
                c.SendResponse(op.Code, new Dictionary<byte, object>());
                // The game list is pushed right after joining the lobby.
                c.SendEvent(230, new Dictionary<byte, object> { [222] = GameListHashtable() }, reliable: true);
                return;
            }
            case 228:
                c.InLobby = false;
                c.SendResponse(op.Code, new Dictionary<byte, object>());
                return;
            case (byte)OperationCode.CreateGame:
            case (byte)OperationCode.JoinGame: {
                var gameName = op.Params.GetValueOrDefault(ParameterCode.RoomName) as string ?? "";
                // An empty room name is replaced by a new GUID in "N" format (32 hex digits
                // without dashes).
                if (gameName.Length == 0) gameName = Guid.NewGuid().ToString("N");
                // A missing join mode reads as 0 through ToInt.
                int joinMode = ToInt(op.Params.GetValueOrDefault(ParameterCode.JoinMode));
                var room = Rooms.Get(gameName);
                // With join mode 0, joining a missing room fails and creating an existing one
                // fails; with a nonzero mode both requests continue to the reply.
                if (op.Code == (byte)OperationCode.JoinGame && room == null && joinMode == 0) {
                    c.SendError(op.Code, 32758, "Game does not exist");
                    return;
                }
                if (op.Code == (byte)OperationCode.CreateGame && room != null && joinMode == 0) {
                    c.SendError(op.Code, 32766, "A game with the specified id already exist");
                    return;
                }
                // The checks run under the room lock, and a user already present in the room
                // (active or inactive) skips both the closed check and the full check.
                if (room != null) lock (room.Sync) {
                    bool alreadyInRoom = room.FindByUserId(c.UserId) != null;
                    if (!alreadyInRoom && !room.IsOpen) {
                        c.SendError(op.Code, 32764, "Game closed");
                        return;
                    }
                    // MaxPlayers 0 = unlimited.
                    if (!alreadyInRoom && room.MaxPlayers > 0 && room.ActiveCount >= room.MaxPlayers) {
                        c.SendError(op.Code, 32765, "Game full");
                        return;
                    }
                }
                // The master registers no room here; it replies with the game server address, a
                // new secret and the room name, which may be the generated one.
                c.SendResponse(op.Code, new Dictionary<byte, object> {
                    [230] = $"{PublicHost}:{GamePort}",
                    [221] = Tokens.MintSecret(c.UserId!, c.NickName),
                    [ParameterCode.RoomName] = gameName,
                });
                Log.Info($"{c.Tag}: {(op.Code == (byte)OperationCode.CreateGame ? "create" : "join")} '{gameName}' -> game server");
                return;
            }
            case 225: {
                var expected = op.Params.GetValueOrDefault(ParameterCode.GameProperties) as Hashtable;
                Room? match = null;
                // Takes the first room found that is open, visible, not full, and whose properties
                // equal every expected key according to CasMatches.
                foreach (var r in Rooms.All()) lock (r.Sync) {
                    if (!r.IsOpen || !r.IsVisible) continue;
                    if (r.MaxPlayers > 0 && r.ActiveCount >= r.MaxPlayers) continue;
                    if (expected != null && !Room.CasMatches(r.Props, expected)) continue;
                    match = r;
                    break;
                }
                if (match == null) { c.SendError(op.Code, 32760, "No match found"); return; }
                c.SendResponse(op.Code, new Dictionary<byte, object> {
                    [230] = $"{PublicHost}:{GamePort}",
                    [221] = Tokens.MintSecret(c.UserId!, c.NickName),
                    [ParameterCode.RoomName] = match.Name,
                });
                return;
            }
            case 217: {
                c.SendResponse(op.Code, new Dictionary<byte, object> { [222] = GameListHashtable() });
                return;
            }
            case 222: {
                // For each requested user id, searches all rooms for an active actor with that id;
                // if none is found the entry stays false with room name "".
                var userIds = op.Params.GetValueOrDefault((byte)1) as string[] ?? Array.Empty<string>();
                var contains = new bool[userIds.Length];
                var current = new string[userIds.Length];
                for (int i = 0; i < userIds.Length; i++) {
                    current[i] = "";
                    foreach (var room in Rooms.All()) {
                        Actor? actor;
                        lock (room.Sync) actor = room.FindByUserId(userIds[i]);
                        if (actor is { Inactive: false }) {
                            contains[i] = true;
                            current[i] = room.Name;
                            break;
                        }
                    }
                }
                c.SendResponse(op.Code, new Dictionary<byte, object> {
                    [1] = new TypedArray(111, contains.Cast<object>().ToArray(), 0),
                    [2] = current,
                });
                return;
            }
            case 221: {
                // Replies with fixed single-element arrays alongside the live peer count and room
                // count.
                c.SendResponse(op.Code, new Dictionary<byte, object> {
                    [213] = new[] { "" },
                    [212] = new TypedArray(98, new object[] { (byte)0 }, 0),
                    [229] = new[] { Server.PeerCount },
                    [228] = new[] { Rooms.Count },
                });
                return;
            }
            case 218:
            case 252:
            case 253: {
                // 218, 252 and 253 are acknowledged with an empty response.
                c.SendResponse(op.Code, new Dictionary<byte, object>());
                return;
            }
        }

        // Unhandled master ops are logged with their parameters and refused with -2.
        Log.Warn($"{c.Tag}: master op {op.Code} not implemented {DescribeParams(op.Params)}");
        c.SendError(op.Code, -2, "Operation not supported");
    }


    /// <summary>One lobby-list entry per (visible) room, with the custom properties restricted to those listed under key 250.</summary>
    private static Hashtable GameListHashtable() {
        // Builds a Hashtable keyed by room name and reads each room under its own lock; rooms that
        // are not visible are left out.
        var list = new Hashtable();
        foreach (var room in Rooms.All()) lock (room.Sync) {
            if (!room.IsVisible) continue;
            var info = new Hashtable();
            // Copies only the keys that are both listed in the lobby list and present in the
            // room's props.
            if (room.Props[GameProp.PropsListedInLobby] is string[] lobby) {
                foreach (var k in lobby) if (room.Props.ContainsKey(k)) info[k] = room.Props[k];
            }

            info[GameProp.PlayerCount] = (byte)room.ActiveCount;
            // MaxPlayers is clamped before the byte cast, so a value of 300 is sent as 255.
            info[GameProp.MaxPlayers] = (byte)Math.Clamp(room.MaxPlayers, 0, 255);
            info[GameProp.IsOpen] = room.IsOpen;
            info[GameProp.IsVisible] = room.IsVisible;
            list[room.Name] = info;
        }

        return list;
    }

    /// <summary>
    /// Numeric types widen to int and a long is truncated to int; true is 1, false is 0, and null
    /// or any other type gives 0.
    /// </summary>
    public static int ToInt(object? v) => v switch { byte b => b, short s => s, int i => i, long l => (int)l, bool x => x ? 1 : 0, _ => 0 };

    /// <summary>
    /// Renders parameters as "{key=value, ...}" through GpBinary16.Describe for log lines.
    /// </summary>
    public static string DescribeParams(IReadOnlyDictionary<byte, object?> p)
        => "{" + string.Join(", ", p.Select(e => $"{e.Key}={GpBinary16.Describe(e.Value, 0)}")) + "}";

    /// <summary>
    /// Read once when the type initializes; only the exact value "1" enables the unsigned user-id
    /// fallback.
    /// </summary>
    public static bool AllowUnsignedUserId = Environment.GetEnvironmentVariable("QUATERA_ALLOW_UNSIGNED") == "1";
}
