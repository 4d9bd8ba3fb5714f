/*
 * Runs the in-room operations of a connection. Handle refuses RaiseEvent payloads over the size
 * cap, charges the connection's budget, and then dispatches by op code to handlers for joining,
 * leaving, events, properties and interest groups. Each handler changes shared Room and Actor
 * state only while holding room.Sync. Most handlers copy their recipients into locals and send
 * after releasing the lock; Join sends while holding it. Connection.Room and Connection.Actor link
 * a connection to its actor: Join sets them and RemoveFromRoom clears them. Sweep logs per-actor
 * counters and expires inactive actors, and both Sweep and RemoveFromRoom end in MaybeRemoveRoom,
 * which deletes a room once nothing keeps it alive.
 */
using System.Collections;
using QuateRa.Net;
using QuateRa.Protocol;
using OperationRequest = QuateRa.Protocol.GpBinary16.OperationRequest;

namespace QuateRa.Services;

/// <summary>
/// Game-room operations: join/create/leave, raising events (with a room cache and per-actor caches that are
/// replayed to joiners), room/player properties, interest groups, plus a periodic sweep that logs per-actor
/// event stats and expires inactive players.
/// </summary>
public static class GameService
{
    /// <summary>
    /// Handle answers this code with an empty response before the switch, so it never reaches a
    /// handler.
    /// </summary>
    private const byte OpServerSettings = 218;

    private const short ErrInvalidOperation = -2;
    private const short ErrNotAllowed = -3;
    private const short ErrGameFull = 32765;
    private const short ErrGameClosed = 32764;
    private const short ErrGameDoesNotExist = 32758;

    /// <summary>
    /// JoinGame looks only at these two values: CreateIfNotExists lets a missing room be created,
    /// and RejoinOnly refuses new actors. Any other value acts as a plain join.
    /// </summary>
    private const int JoinModeCreateIfNotExists = 1;
    private const int JoinModeRejoinOnly = 3;

    /// <summary>
    /// These values come from the Cache parameter of RaiseEvent. Values 1 to 3 act on the sender's
    /// OwnCache and 4 to 7 act on the room-wide Cache; any other value touches no cache. The
    /// delivery test in RaiseEvent compares them by number, so RemoveFromRoomCache and
    /// RemoveFromRoomCacheForActorsLeft must stay the two adjacent values it treats as the removal
    /// range.
    /// </summary>
    private const byte MergeCache = 1;
    private const byte ReplaceCache = 2;
    private const byte RemoveCache = 3;
    private const byte AddToRoomCache = 4;
    private const byte AddToRoomCacheGlobal = 5;
    private const byte RemoveFromRoomCache = 6;
    private const byte RemoveFromRoomCacheForActorsLeft = 7;

    /// <summary>
    /// ReceiversAll includes the sender, and ReceiversMasterClient sends only to the master client.
    /// Any other value goes to every active actor except the sender.
    /// </summary>
    private const byte ReceiversAll = 1;
    private const byte ReceiversMasterClient = 2;

    public static void Handle(Connection c, OperationRequest op, bool reliable)
    {
        // Only RaiseEvent payloads are measured. Every other op charges a size of 0, so Charge
        // still runs for it and can still drop it.
        int size = op.Code == (byte)OperationCode.RaiseEvent ? op.PayloadBytes : 0;
        if (size > Guard.MaxEventBytes)
        {
            Log.Warn($"{c.Tag}: event of {size} bytes refused (cap {Guard.MaxEventBytes})");
            c.SendError(op.Code, ErrInvalidOperation, "Event too large"); return;
        }
        if (!c.Charge(size, $"op {op.Code}")) return;   // over the per-connection budget - dropped
        // This shortcut comes after Charge, so even a ServerSettings request must pass the budget
        // check.
        if (op.Code == OpServerSettings) { c.SendResponse(op.Code, new Dictionary<byte, object?>()); return; }

        switch ((OperationCode)op.Code)
        {
            case OperationCode.JoinGame or OperationCode.CreateGame:
                Join(c, op); break;
            case OperationCode.LeaveGame: Leave(c, op); break;
            case OperationCode.RaiseEvent: RaiseEvent(c, op, reliable); break;
            case OperationCode.SetProperties: SetProperties(c, op); break;
            case OperationCode.GetProperties: GetProperties(c, op); break;
            case OperationCode.ChangeGroups: ChangeGroups(c, op); break;
            default:
                Log.Warn($"{c.Tag}: game op {op.Code} not implemented {LoadBalancingApp.DescribeParams(op.Params)}");
                c.SendError(op.Code, ErrInvalidOperation, "Operation not supported");
                break;
        }
    }

    // ---------------------------------------------------------------- join / create / leave

    private static void Join(Connection c, OperationRequest op)
    {
        // A connection holds at most one actor. A second join while it is in a room is refused;
        // the first room is not left.
        if (c.Room != null) { c.SendError(op.Code, ErrNotAllowed, "Already in a game"); return; }
        string name = op.Params.GetValueOrDefault(ParameterCode.RoomName) as string ?? "";
        if (name.Length == 0) { c.SendError(op.Code, ErrInvalidOperation, "Missing game id"); return; }

        // The join mode only matters for JoinGame. CreateGame always gets the room or creates it.
        int joinMode = LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.JoinMode));
        Room room;
        bool created;
        if (op.Code == (byte)OperationCode.CreateGame)       // 227: JoinOrCreateRoom
            room = Rooms.GetOrCreate(name, out created);
        else                                                 // 226: JoinRoom
        {
            var existing = Rooms.Get(name);
            if (existing == null && joinMode != JoinModeCreateIfNotExists)
            {
                c.SendError(op.Code, ErrGameDoesNotExist, "Game does not exist"); return;
            }
            // "create if not exists" creates the game if it isn't there
            room = existing ?? Rooms.GetOrCreate(name, out _);
            created = existing == null;
        }

        var playerProps = op.Params.GetValueOrDefault(ParameterCode.PlayerProperties) as Hashtable ?? new Hashtable();
        var cache = new List<CachedEvent>();
        var existingPlayers = new List<Connection>();
        Actor? actor;
        // The cached events and the other players are copied into locals here, so the cache replay
        // at the end can run after the lock is released.
        lock (room.Sync)
        {
            // removed as empty after it was looked up
            if (Rooms.Get(name) != room) { c.SendError(op.Code, ErrGameDoesNotExist, "Game does not exist"); return; }
            // A room that exists but has neither actors nor properties is treated like a new one,
            // and takes this joiner's game properties and TTLs.
            if (created || (room.Actors.Count == 0 && room.Props.Count == 0))
            {
                if (op.Params.GetValueOrDefault(ParameterCode.GameProperties) is Hashtable initial) Room.Merge(room.Props, initial);
                // The TTL parameters are applied first, and then game-property keys override them.
                // For example, a PlayerTtl parameter of 0 together with Props[PropPlayerTtl] =
                // 60000 leaves PlayerTtl at 60000. A missing Hashtable key reads as null and is
                // skipped.
                room.PlayerTtl = LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.PlayerTtl));
                room.EmptyRoomTtl = LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.EmptyRoomTtl));
                if (room.Props[Room.PropPlayerTtl] is int pt) room.PlayerTtl = pt;
                if (room.Props[Room.PropEmptyRoomTtl] is int et) room.EmptyRoomTtl = et;
                Log.Info($"{c.Tag}: created room '{name}' props={GpBinary16.Describe(room.Props)}");
            }

            // If the user id already has an actor in the room, active or inactive, the user takes
            // that actor back. The actor number and caches stay, and the new player properties are
            // merged in.
            actor = room.FindByUserId(c.UserId);
            if (actor != null)
            {
                // A takeover happens only when another live connection holds the actor. That
                // connection's Room and Actor are cleared before Disconnect, so its own removal
                // path finds no room and cannot mark the actor inactive. Exceptions from
                // Disconnect are swallowed so the join goes on.
                if (!actor.Inactive && actor.Conn != null && !ReferenceEquals(actor.Conn, c))
                {
                    // a stale connection still holds the actor (its socket never closed) - cut it loose
                    Log.Warn($"{c.Tag}: user already in '{name}' as actor {actor.Nr} - replacing the old connection");
                    var old = actor.Conn;
                    old.Room = null; old.Actor = null;
                    try { old.Disconnect("replaced by a new connection"); } catch { }
                }
                actor.Inactive = false;
                actor.Conn = c;
                Room.Merge(actor.Props, playerProps);
            }
            else
            {
                // The closed and RejoinOnly checks apply only to new actors, and never to the call
                // that created the room. Rejoining actors skip these checks and the MaxPlayers
                // check.
                if (!created && (!room.IsOpen || joinMode == JoinModeRejoinOnly))
                { c.SendError(op.Code, ErrGameClosed, "Game closed"); return; }
                // A MaxPlayers of 0 or less means no limit. With MaxPlayers 4 and 4 active actors,
                // a fifth new actor gets ErrGameFull.
                if (room.MaxPlayers > 0 && room.ActiveCount >= room.MaxPlayers)
                { c.SendError(op.Code, ErrGameFull, "Game full"); return; }
                // NextActorNr only goes up here, so an actor number is not handed out again after
                // its actor is removed.
                actor = new Actor { Nr = room.NextActorNr++, UserId = c.UserId, Conn = c };
                Room.Merge(actor.Props, playerProps);
                // The connection's nickname fills in the player name only when the joiner's
                // properties don't carry one.
                if (!actor.Props.ContainsKey(Room.PropPlayerName) && c.NickName.Length > 0)
                    actor.Props[Room.PropPlayerName] = c.NickName;
                room.Actors[actor.Nr] = actor;
            }

            c.Room = room;
            c.Actor = actor;
            // The joiner, inactive actors and actors without a connection are left out, because
            // they get no join event from this list.
            foreach (var other in room.Actors.Values)
                if (other.Conn != null && !ReferenceEquals(other.Conn, c) && !other.Inactive)
                    existingPlayers.Add(other.Conn);
            // The replay order is the room cache first, then each actor's OwnCache in dictionary
            // order. The own caches of inactive actors are included.
            cache.AddRange(room.Cache);
            foreach (var other in room.Actors.Values) cache.AddRange(other.OwnCache);

            // The response and the join events are sent while still holding the lock, so the room
            // state they carry is the state just written.
            c.SendResponse(op.Code, new Dictionary<byte, object?>
            {
                [ParameterCode.ActorNr] = actor.Nr,
                [ParameterCode.ActorList] = room.ActorList(),
                [ParameterCode.PlayerProperties] = room.AllPlayerProps(),
                [ParameterCode.GameProperties] = room.GamePropsForClient(),
                [ParameterCode.RoomName] = name,
            });
            // and tell everyone, the joiner included, about the join
            var joinEvent = new Dictionary<byte, object?>
            {
                [ParameterCode.ActorNr] = actor.Nr,
                [ParameterCode.PlayerProperties] = Room.PlayerPropsForClient(actor),
                [ParameterCode.ActorList] = room.ActorList(),
            };
            // The joiner also gets its own join event, after the response.
            c.SendEvent((byte)EventCode.Join, joinEvent, reliable: true);
            foreach (var p in existingPlayers) p.SendEvent((byte)EventCode.Join, joinEvent, reliable: true);
        }

        // replay the cache (room cache and every actor's own cache) to the newcomer
        foreach (var ce in cache) c.SendEvent(ce.Code, EventParams(ce.ActorNr, ce.Data), reliable: true);
        Log.Info($"{c.Tag}: joined '{name}' as actor {actor.Nr} ({room.ActiveCount} active, {cache.Count} cached events replayed)");
    }

    /// <summary>
    /// When data is null the Data key is left out, so receivers see only the sender's actor number.
    /// </summary>
    private static Dictionary<byte, object?> EventParams(int senderActor, object? data)
    {
        var p = new Dictionary<byte, object?> { [ParameterCode.ActorNr] = senderActor };
        if (data != null) p[ParameterCode.Data] = data;
        return p;
    }

    private static void Leave(Connection c, OperationRequest op)
    {
        // Only the boolean true asks to stay inactive. Any other value, or none, removes the
        // actor, and so does true when PlayerTtl is 0.
        bool becomeInactive = op.Params.GetValueOrDefault(ParameterCode.IsInactive) is true;
        RemoveFromRoom(c, becomeInactive, "leave");
        c.SendResponse(op.Code, new Dictionary<byte, object?>());
    }

    public static void OnConnectionLost(Connection c)
    {
        // A dropped connection always asks to become inactive, but a room with PlayerTtl 0 still
        // removes the actor.
        RemoveFromRoom(c, becomeInactive: true, "disconnect");
    }

    private static void RemoveFromRoom(Connection c, bool becomeInactive, string why)
    {
        Room? room = c.Room;
        Actor? actor = c.Actor;
        // A connection that is not in a room returns here, so Leave followed by a disconnect does
        // nothing the second time.
        if (room == null || actor == null) return;
        // These are cleared before the lock, so the connection is out of the room even when the
        // ownership check below returns early.
        c.Room = null; c.Actor = null;
        List<Connection> remaining;
        int master;
        bool removed;
        lock (room.Sync)
        {
            // a stale connection that lost a race with a reconnect must not evict the new one
            if (!ReferenceEquals(actor.Conn, c)) return;
            actor.Conn = null;
            // A PlayerTtl of 0 removes the actor, while any other value, negative included, keeps
            // it as inactive. Removal also drops the actor's room-cache entries, and its OwnCache
            // goes with it. An inactive actor keeps both, so they replay when it rejoins.
            if (becomeInactive && room.PlayerTtl != 0) { actor.Inactive = true; actor.InactiveSince = DateTime.UtcNow; removed = false; }
            else { room.Actors.Remove(actor.Nr); removed = true; room.Cache.RemoveAll(e => e.ActorNr == actor.Nr); }
            // MasterClientId is read after the actor change, so the Leave event reports the master
            // as it is after this departure.
            master = room.MasterClientId;
            remaining = room.Actors.Values.Where(a => a.Conn != null && !a.Inactive).Select(a => a.Conn!).ToList();
            // EmptySince is stamped when the last active actor goes. MaybeRemoveRoom measures
            // EmptyRoomTtl from this time.
            if (room.ActiveCount == 0) room.EmptySince = DateTime.UtcNow;
        }
        var leaveEvent = new Dictionary<byte, object?>
        {
            [ParameterCode.ActorNr] = actor.Nr,
            [ParameterCode.IsInactive] = !removed,
            [ParameterCode.MasterClientId] = master,
        };
        // The leaver gets no Leave event, because its Conn was set to null above.
        foreach (var p in remaining) p.SendEvent((byte)EventCode.Leave, leaveEvent, reliable: true);
        Log.Info($"{c.Tag}: left '{room.Name}' ({why}, {(removed ? "removed" : "inactive")}), master now {master}");
        MaybeRemoveRoom(room);
    }

    /// <summary>
    /// A room is kept while any actor is active, while a positive EmptyRoomTtl has not yet passed,
    /// or while it has inactive actors and PlayerTtl is not 0. For example, with EmptyRoomTtl 5000
    /// and the room empty for 3 s, it stays, and a later Sweep deletes it.
    /// </summary>
    private static void MaybeRemoveRoom(Room room)
    {
        lock (room.Sync)
        {
            if (room.Actors.Values.Any(a => !a.Inactive)) return;
            // room empty: honour a positive EmptyRoomTtl (ms) before deletion
            if (room.EmptyRoomTtl > 0 && (DateTime.UtcNow - room.EmptySince).TotalMilliseconds < room.EmptyRoomTtl) return;
            if (room.Actors.Values.Any(a => a.Inactive) && room.PlayerTtl != 0) return;       // keep for "inactive" players
            Rooms.Remove(room.Name);   // under the room's lock, so no join comes in between
        }
        Log.Info($"room '{room.Name}' removed (empty)");
    }

    /// <summary>Periodic tasks (called every few seconds): per-room event stats + expiry of inactive players.</summary>
    public static void Sweep()
    {
        // Stats are reported at most once per 15 s. Because _lastStats starts at MinValue, the
        // first Sweep reports.
        bool reportStats = (DateTime.UtcNow - _lastStats).TotalSeconds >= 15;
        if (reportStats) _lastStats = DateTime.UtcNow;
        foreach (var room in Rooms.All())
        {
            if (reportStats)
            {
                lock (room.Sync)
                {
                    // Rooms with fewer than two active actors are not logged and their counters
                    // are not reset, so the counts keep growing until a report does happen.
                    if (room.ActiveCount >= 2)
                    {
                        foreach (var actor in room.Actors.Values)
                        {
                            // Inactive actors that raised nothing are skipped.
                            if (actor.Raised == 0 && actor.Conn == null) continue;
                            // The log shows the eight most-raised event codes and the six
                            // most-used groups, and sums up more than 12 subscribed groups as a
                            // count.
                            string codes = string.Join(" ", actor.RaisedByCode.OrderByDescending(kv => kv.Value).Take(8).Select(kv => $"{kv.Key}:{kv.Value}"));
                            string sentInGroups = actor.RaisedByGroup.Count == 0 ? "-"
                                : string.Join(" ", actor.RaisedByGroup.OrderByDescending(kv => kv.Value).Take(6).Select(kv => $"g{kv.Key}:{kv.Value}"));
                            string subscribed = actor.Groups.Count == 0 ? "none"
                                : actor.Groups.Count > 12 ? $"{actor.Groups.Count} groups" : string.Join(",", actor.Groups.OrderBy(g => g));
                            Log.Info($"stats '{room.Name}' actor {actor.Nr} u{actor.UserId}{(actor.Inactive ? " (inactive)" : "")}: raised {actor.Raised} ({actor.RaisedUnreliable} unreliable), delivered {actor.Delivered}, no-recipient {actor.DroppedNoRecipient}, codes [{codes}], sent-in-groups [{sentInGroups}], subscribed [{subscribed}], recv {actor.Conn?.Sent ?? 0L} msgs, rtt {actor.Conn?.Peer.Rtt ?? 0}ms");
                            // Counters are reset right after each logged actor, so each report
                            // covers only the time since the previous one.
                            actor.Raised = actor.RaisedUnreliable = actor.Delivered = actor.DroppedNoRecipient = 0L;
                            actor.RaisedByCode.Clear();
                            actor.RaisedByGroup.Clear();
                        }
                    }
                }
            }

            var remaining = new List<Connection>();
            var expired = new List<int>();
            int master;
            lock (room.Sync)
            {
                // ToList copies the inactive actors first, so removing from Actors inside the loop
                // doesn't change the collection being read.
                foreach (var inactive in room.Actors.Values.Where(x => x.Inactive).ToList())
                {
                    // Only a positive PlayerTtl expires anyone. For example, with PlayerTtl 30000,
                    // an actor inactive for 31 s is removed, and its room-cache entries are
                    // dropped as on a full leave.
                    if (room.PlayerTtl > 0 && (DateTime.UtcNow - inactive.InactiveSince).TotalMilliseconds > room.PlayerTtl)
                    {
                        room.Actors.Remove(inactive.Nr);
                        room.Cache.RemoveAll(e => e.ActorNr == inactive.Nr);
                        expired.Add(inactive.Nr);
                    }
                }
                master = room.MasterClientId;
                // The remaining recipients are only gathered when an actor actually expired.
                if (expired.Count > 0)
                    remaining = room.Actors.Values.Where(x => x.Conn != null && !x.Inactive).Select(x => x.Conn!).ToList();
            }
            // Each remaining connection gets one Leave event per expired actor, with IsInactive
            // false to mark a final removal.
            foreach (int nr in expired)
                foreach (var p in remaining)
                    p.SendEvent((byte)EventCode.Leave, new Dictionary<byte, object?>
                    {
                        [ParameterCode.ActorNr] = nr,
                        [ParameterCode.IsInactive] = false,
                        [ParameterCode.MasterClientId] = master,
                    }, reliable: true);
            // This check runs for every room on every sweep, so rooms kept alive by EmptyRoomTtl
            // are deleted once it passes.
            MaybeRemoveRoom(room);
        }
    }

    private static DateTime _lastStats = DateTime.MinValue;
    /// <summary>Diagnostics: tracing is on only when one of these env vars is set - per-room traces the full event
    /// flow (plus a string scan of the payload) of rooms whose name contains an entry, per-user traces the rooms
    /// where a player's id equals an entry. Both off normally.</summary>
    private static readonly string[] TraceRooms = (Environment.GetEnvironmentVariable("QUATERA_TRACE_ROOM") ?? "").Split(',', StringSplitOptions.RemoveEmptyEntries | StringSplitOptions.TrimEntries);
    /// <summary>
    /// User ids are matched exactly. The variable is split on commas, the parts are trimmed, and
    /// blank entries are dropped.
    /// </summary>
    private static readonly HashSet<string> TraceUsers = new((Environment.GetEnvironmentVariable("QUATERA_TRACE_USER") ?? "").Split(',', StringSplitOptions.RemoveEmptyEntries | StringSplitOptions.TrimEntries));
    /// <summary>
    /// The value is either "on" or empty, and callers test its Length.
    /// </summary>
    private static readonly string Tracing = TraceRooms.Length > 0 || TraceUsers.Count > 0 ? "on" : "";
    /// <summary>True if this room should be traced: named by QUATERA_TRACE_ROOM, or one of its players is
    /// in QUATERA_TRACE_USER.</summary>
    private static bool Traced(Room room)
        => TraceRooms.Any(t => room.Name.Contains(t, StringComparison.OrdinalIgnoreCase));
    /// <summary>
    /// This overload also matches when the sender's user id, or the id of any actor in the room
    /// (inactive ones included), is in TraceUsers.
    /// </summary>
    private static bool Traced(Room room, Actor me)
        => Traced(room) || TraceUsers.Contains(me.UserId ?? "") || room.Actors.Values.Any(a => TraceUsers.Contains(a.UserId ?? ""));

    private static void RaiseEvent(Connection c, OperationRequest op, bool reliable)
    {
        Room? room = c.Room;
        Actor? me = c.Actor;
        if (room == null || me == null) { c.SendError(op.Code, ErrNotAllowed, "Not in a game"); return; }
        byte code = (byte)LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.Code));
        object? data = op.Params.GetValueOrDefault(ParameterCode.Data);
        byte cacheOp = (byte)LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.Cache));
        byte receivers = (byte)LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.ReceiverGroup));
        byte interestG = (byte)LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.Interestgroup));
        // ActorList only counts as a target list when it arrives as int[]. Any other shape falls
        // back to the receiver group.
        int[]? target = op.Params.GetValueOrDefault(ParameterCode.ActorList) as int[];

        List<Connection> recipients = [];
        bool deliver;
        lock (room.Sync)
        {
            // Being master widens RemoveFromRoomCache to every actor's entries, not only the
            // sender's own.
            bool isMaster = me.Nr == room.MasterClientId;
            switch (cacheOp)
            {
                // Global entries are stored with ActorNr 0, which RemoveFromRoomCacheForActorsLeft
                // skips on purpose.
                case AddToRoomCacheGlobal:
                case AddToRoomCache:
                    // Once the cache holds MaxRoomCache entries, new cached events are still
                    // delivered but not stored.
                    if (room.Cache.Count >= Guard.MaxRoomCache)
                    { if (room.Cache.Count == Guard.MaxRoomCache) Log.Warn($"{c.Tag}: room '{room.Name}' cache full ({Guard.MaxRoomCache}) - new cached events are delivered but not kept"); }
                    else room.Cache.Add(new CachedEvent { ActorNr = cacheOp == AddToRoomCacheGlobal ? 0 : me.Nr,
                        Code = code, Data = data, Group = interestG });
                    break;
                case RemoveFromRoomCache:
                    // The filter uses the target actors, the code only when the Code parameter is
                    // present (even 0), and the data as a table of key/value pairs that must all
                    // be present. A master sending no filters clears the whole room cache; anyone
                    // else clears only their own entries.
                    room.Cache.RemoveAll(e => (isMaster || e.ActorNr == me.Nr) && CacheFilterMatch(e,
                        target, op.Params.ContainsKey(ParameterCode.Code) ? code : (byte?)null, data as Hashtable));
                    break;
                case RemoveFromRoomCacheForActorsLeft:
                    // drop the cached events of actors that are no longer in the room
                    room.Cache.RemoveAll(e => e.ActorNr != 0 && !room.Actors.ContainsKey(e.ActorNr));
                    break;
                case MergeCache:
                    {
                        // one entry per code in the actor's own cache: tables are merged, anything else replaced
                        var existing = me.OwnCache.FirstOrDefault(e => e.Code == code);
                        // Each code has at most one entry. For an existing entry, two Hashtables
                        // are combined with Room.Merge (for example {a:1} plus {b:2}); any other
                        // data replaces the old. A new code beyond MaxActorCache is not cached.
                        if (existing != null)
                        {
                            if (existing.Data is Hashtable et && data is Hashtable nt) Room.Merge(et, nt);
                            else existing.Data = data;
                        }
                        else if (me.OwnCache.Count < Guard.MaxActorCache)
                            me.OwnCache.Add(new CachedEvent { ActorNr = me.Nr, Code = code, Data = data, Group = interestG });
                        break;
                    }
                case ReplaceCache:
                    // Entries with this code are always dropped. Null data then leaves the code
                    // uncached, which makes this act like RemoveCache.
                    me.OwnCache.RemoveAll(e => e.Code == code);
                    if (data != null && me.OwnCache.Count < Guard.MaxActorCache)
                        me.OwnCache.Add(new CachedEvent { ActorNr = me.Nr, Code = code, Data = data, Group = interestG });
                    break;
                case RemoveCache:
                    me.OwnCache.RemoveAll(e => e.Code == code);
                    break;
            }
            // An explicit target list overrides both the receiver group and the interest group,
            // and it may name the sender.
            if (target != null)
            {
                foreach (int n in target)
                    if (room.Actors.TryGetValue(n, out var a) && a.Conn != null && !a.Inactive) recipients.Add(a.Conn);
            }
            else if (receivers == ReceiversMasterClient)
            {
                // The master client receives the event regardless of interest group.
                if (room.Actors.TryGetValue(room.MasterClientId, out var m) && m.Conn != null) recipients.Add(m.Conn);
            }
            else
            {
                foreach (var a in room.Actors.Values)
                {
                    if (a.Conn == null || a.Inactive) continue;
                    // Under ReceiversAll the sender is included, but like everyone else it must be
                    // subscribed to a non-zero interest group to receive the event.
                    if (receivers != ReceiversAll && ReferenceEquals(a, me)) continue;
                    if (interestG != 0 && !a.Groups.Contains(interestG)) continue;
                    recipients.Add(a.Conn);
                }
            }
            // room-cache removals deliver an event only if they carry data
            deliver = op.Params.ContainsKey(ParameterCode.Code) &&
                      (cacheOp < RemoveFromRoomCache ||
                       cacheOp > RemoveFromRoomCacheForActorsLeft || data != null);
        }

        // TRACE: every game event but code 28, with its sender's user id and where it's addressed
        if (Tracing.Length > 0 && code != 28 && Traced(room, me))
        {
            // The payload scan runs inside try, so a failure while scanning for diagnostics can't
            // break the operation.
            var str = ""; try { ScanState s; s.found = new List<string>(); ScanStrings(data, 0, ref s); if (s.found.Count > 0) str = " strs=[" + string.Join(" | ", s.found) + "]"; } catch { }
            Log.Info($"trace '{room.Name}' a{me.Nr} u{me.UserId}: ev {code} {op.PayloadBytes}B cache={cacheOp} recv={receivers} group={interestG} "
                   + $"targets=[{(target == null ? "-" : string.Join(",", target))}] -> {recipients.Count} recipient(s){(deliver ? "" : " (cache-only)")}{str}");
        }
        // Delivery needs the Code parameter to be present, and for RemoveFromRoomCache or
        // RemoveFromRoomCacheForActorsLeft it also needs data. For example, Cache=6 without data
        // changes the cache, sends nothing, and still answers a reliable request.
        if (deliver)
        {
            var ev = EventParams(me.Nr, data);
            // One parameter dictionary is shared by all recipients.
            foreach (var conn in recipients) conn.SendEvent(code, ev, reliable);
        }

        // per-actor event stats, reported by Sweep
        lock (room.Sync)
        {
            // The counters are updated under a second lock because the sending above runs
            // unlocked. Cache-only operations are counted as raised too.
            me.Raised++;
            if (!reliable) me.RaisedUnreliable++;
            me.RaisedByCode[code] = me.RaisedByCode.GetValueOrDefault(code) + 1;
            if (interestG != 0) me.RaisedByGroup[interestG] = me.RaisedByGroup.GetValueOrDefault(interestG) + 1;
            if (deliver)
            {
                me.Delivered += recipients.Count;
                // An event that was meant to be delivered but found no recipient counts as a drop.
                if (recipients.Count == 0) me.DroppedNoRecipient++;
            }
        }

        // Only reliable requests get a response.
        if (reliable) c.SendResponse(op.Code, new Dictionary<byte, object?>());
    }

    /// <summary>Conditional cache removal: matches cached events whose actor nr is in "actors" (if given), whose
    /// code is "code" (if given) and whose Hashtable data contains every key/value of "data" (if given).</summary>
    private static bool CacheFilterMatch(CachedEvent e, int[]? actors, byte? code, Hashtable? dataFilter)
    {
        // An empty actors array is treated as no actor filter.
        if (actors != null && actors.Length > 0 && !actors.Contains(e.ActorNr)) return false;
        if (code.HasValue && e.Code != code) return false;
        if (dataFilter != null)
        {
            // A cached event whose data isn't a Hashtable never matches a data filter.
            if (e.Data is not Hashtable et) return false;
            foreach (DictionaryEntry f in dataFilter)
                if (!et.ContainsKey(f.Key) || !Room.ValuesEqual(et[f.Key], f.Value)) return false;
        }
        return true;
    }

    // ------------------------------------------------------- room / player properties

    private static void SetProperties(Connection c, OperationRequest op)
    {
        Room? room = c.Room;
        Actor? me = c.Actor;
        if (room == null || me == null) { c.SendError(op.Code, ErrNotAllowed, "Not in a game"); return; }
        var props = op.Params.GetValueOrDefault(ParameterCode.Properties) as Hashtable ?? new Hashtable();
        var expected = op.Params.GetValueOrDefault(ParameterCode.ExpectedValues) as Hashtable;
        bool broadcast = op.Params.GetValueOrDefault(ParameterCode.Broadcast) is true;
        // ActorNr 0, or a missing ActorNr, selects the room properties; any other value selects
        // that actor's properties.
        int actorNr = LoadBalancingApp.ToInt(op.Params.GetValueOrDefault(ParameterCode.ActorNr));

        List<Connection> recipients = [];
        Hashtable changed;
        lock (room.Sync)
        {
            Hashtable target;
            if (actorNr == 0) target = room.Props;
            else if (!room.Actors.TryGetValue(actorNr, out var owner)) { c.SendError(op.Code, ErrInvalidOperation, "No such actor"); return; }
            else if (actorNr != me.Nr && me.Nr != room.MasterClientId) { Log.Warn($"{c.Tag}: tried to set actor {actorNr}'s properties - refused"); c.SendError(op.Code, ErrInvalidOperation, "Not your actor"); return; }
            else target = owner.Props;
            // If the compare fails, nothing is merged and no event is sent.
            if (!Room.CasMatches(target, expected)) { c.SendError(op.Code, ErrInvalidOperation, "CAS failed"); return; }   // ExpectedValues on the current values - first writer wins
            // Only what Merge reports as changed is sent in the event, not the whole request.
            changed = Room.Merge(target, props);
            // The TTLs follow room-property writes only, and only when the new value is an int.
            if (actorNr == 0 && changed.ContainsKey(Room.PropPlayerTtl) && changed[Room.PropPlayerTtl] is int pt) room.PlayerTtl = pt;   // DesiredPlayerTimeToLive
            if (actorNr == 0 && changed.ContainsKey(Room.PropEmptyRoomTtl) && changed[Room.PropEmptyRoomTtl] is int et) room.EmptyRoomTtl = et;   // DesiredEmptyRoomTimeToLive
            // The sender is left out unless the request asks for a broadcast.
            foreach (var a in room.Actors.Values)
                if (a.Conn != null && !a.Inactive && (broadcast || !ReferenceEquals(a.Conn, c))) recipients.Add(a.Conn);
        }
        c.SendResponse(op.Code, new Dictionary<byte, object?>());   // OK
        // Every player-property write is logged, while room-property writes are logged only when
        // the room is traced. Byte arrays, strings and tables are logged by size, not by content.
        if (actorNr != 0 || (Tracing.Length > 0 && Traced(room, me)))   // trace player-prop writes
            Log.Info($"{c.Tag}: {(actorNr == 0 ? "room" : "player")} props on {(actorNr == 0 ? "room" : "actor " + actorNr)} [{string.Join(", ", changed.Keys.Cast<object>().Select(k => k + "=" + (changed[k] is byte[] b ? b.Length + "B" : changed[k] is string s ? s.Length + "ch" : changed[k] is Hashtable ? "table" : changed[k]?.ToString() ?? "null")))}] cas={expected != null} -> {recipients.Count} recipient(s){(broadcast ? " (broadcast)" : "")}");
        if (broadcast || recipients.Count > 0)
        {
            // The event carries the target (0 for the room), the changed keys and the actor who
            // wrote them.
            var ev = new Dictionary<byte, object?> { [ParameterCode.TargetActorNr] = actorNr, [ParameterCode.Properties] = changed, [ParameterCode.ActorNr] = me.Nr };
            foreach (var conn in recipients) if (broadcast || !ReferenceEquals(conn, c)) conn.SendEvent((byte)EventCode.PropertiesChanged, ev, reliable: true);
        }
    }

    /// <summary>
    /// Only room membership is checked here, and both property sets are read under the lock as one
    /// snapshot.
    /// </summary>
    private static void GetProperties(Connection c, OperationRequest op)
    {
        Room? room = c.Room;
        if (room == null) { c.SendError(op.Code, ErrNotAllowed, "Not in a game"); return; }
        var r = new Dictionary<byte, object?>();
        lock (room.Sync)
        {
            r[ParameterCode.GameProperties] = room.GamePropsForClient();
            r[ParameterCode.PlayerProperties] = room.AllPlayerProps();
        }
        c.SendResponse(op.Code, r);
    }

    private static void ChangeGroups(Connection c, OperationRequest op)
    {
        Actor? me = c.Actor;
        Room? room = c.Room;
        if (room == null || me == null) { c.SendError(op.Code, ErrNotAllowed, "Not in a game"); return; }
        lock (room.Sync)
        {
            // Remove runs before Add, so removing all groups and then adding a list leaves exactly
            // that list. A null Remove clears every group.
            if (op.Params.TryGetValue(ParameterCode.Remove, out var rm))
            {
                if (rm == null) me.Groups.Clear(); else foreach (byte g in AsBytes(rm)) me.Groups.Remove(g);
            }
            if (op.Params.TryGetValue(ParameterCode.Add, out var add))
            {
                // A null Add subscribes to every group from 1 to 255. Group 0 is skipped because
                // RaiseEvent treats interest group 0 as no filter.
                if (add == null) for (int g = 1; g < 256; g++) me.Groups.Add((byte)g);
                else foreach (byte g in AsBytes(add)) me.Groups.Add(g);
            }
            Log.Info($"{c.Tag}: groups now [{(me.Groups.Count > 12 ? me.Groups.Count + " groups" : string.Join(",", me.Groups.OrderBy(g => g)))}] (remove={(op.Params.TryGetValue(ParameterCode.Remove, out var r0) ? (r0 == null ? "all" : GpBinary16.Describe(r0)) : "-")} add={(op.Params.TryGetValue(ParameterCode.Add, out var a0) ? (a0 == null ? "all" : GpBinary16.Describe(a0)) : "-")})");
        }
        c.SendResponse(op.Code, new Dictionary<byte, object?>());
    }

    /// <summary>
    /// Byte arrays, TypedArray items and int arrays are read, with ints cast to byte. Any other
    /// type gives no groups, so the request changes nothing.
    /// </summary>
    private static IEnumerable<byte> AsBytes(object v) => v switch
    {
        byte[] b => b,
        TypedArray t => t.Items.Select(x => (byte)LoadBalancingApp.ToInt(x)),
        int[] i => i.Select(x => (byte)x),
        _ => Array.Empty<byte>(),
    };

    /// <summary>Collect human-readable strings out of event data - catches an invite payload that embeds the
    /// inviter's user id, whatever it's wrapped in.</summary>
    private struct ScanState { public List<string> found; }
    /// <summary>
    /// Recursion stops below depth 4 and after six strings. Each collection is read for at most 65
    /// elements.
    /// </summary>
    private static void ScanStrings(object? o, int depth, ref ScanState a)
    {
        if (o == null || depth > 4 || a.found.Count >= 6) return;

        // pure ASCII runs only
        if (o is string s) { if (s.Length is >= 3 and <= 80) a.found.Add(s); return; }
        // Byte arrays yield runs of printable ASCII (32 to 126) at least five long. For example,
        // the bytes of "ab", then a zero byte, then "hello" give only "hello".
        if (o is byte[] b) { var sb = new System.Text.StringBuilder(); foreach (var x in b) { if (x is >= 32 and < 127) sb.Append((char)x); else { if (sb.Length >= 5 && a.found.Count < 6) a.found.Add(sb.ToString()); sb.Clear(); } } if (sb.Length >= 5 && a.found.Count < 6) a.found.Add(sb.ToString()); return; }
        // Hashtable is tested before IEnumerable because it also enumerates, and this way both
        // keys and values are scanned. Strings are caught earlier for the same reason.
        if (o is Hashtable h) { foreach (DictionaryEntry e in h) { ScanStrings(e.Key, depth + 1, ref a); ScanStrings(e.Value, depth + 1, ref a); } return; }
        // The counter tests before it increments, so elements 0 to 64 are scanned and the 66th
        // element stops the loop.
        if (o is IEnumerable en) { int i = 0; foreach (var x in en) { if (i++ > 64) return; ScanStrings(x, depth + 1, ref a); } }
    }
}
