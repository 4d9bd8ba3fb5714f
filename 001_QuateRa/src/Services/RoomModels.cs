using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using QuateRa.Protocol;

namespace QuateRa.Services;

/// <summary>A Photon player (Player); Nr is the player number of this client.</summary>
public sealed class Actor {
    public int Nr;
    public Connection? Conn;
    public string UserId = "";
    public readonly Hashtable Props = new();
    public readonly HashSet<byte> Groups = new();
    public readonly List<CachedEvent> OwnCache = new();
    /// <summary>
    /// Inactive actors stay in Actors but are left out of ActiveCount, ActorList and
    /// MasterClientId.
    /// </summary>
    public bool Inactive;
    public DateTime InactiveSince;
    // Debug counters: how many events each client raised, and how many arrived.
    public readonly Dictionary<byte, int> RaisedByCode = new();
    public readonly Dictionary<byte, int> RaisedByGroup = new();
    public long Raised, RaisedUnreliable, Delivered, DroppedNoRecipient;
}

public sealed class CachedEvent {
    public byte Code;
    public object? Data;
    public byte Group;
    public int ActorNr;
}

/// <summary>A room in our own implementation, kept in memory by the Rooms registry.</summary>
public sealed class Room {
    public readonly string Name;
    public readonly Hashtable Props = new();                  // game properties (SetGameProperties)

    /// <summary>Actors by actor number; the master client is the first active one.</summary>
    public readonly SortedDictionary<int, Actor> Actors = new();
    public readonly List<CachedEvent> Cache = new();
    /// <summary>
    /// Numbering starts at 1, and MasterClientId uses 0 for no active actor.
    /// </summary>
    public int NextActorNr = 1;
    public int PlayerTtl;
    public int EmptyRoomTtl;
    /// <summary>
    /// A new room counts as empty from the moment it is constructed.
    /// </summary>
    public DateTime EmptySince = DateTime.UtcNow;
    /// <summary>
    /// Guards this room's state; the master handlers lock it before reading counts or actors.
    /// </summary>
    public readonly object Sync = new();
    public readonly DateTime CreatedAt = DateTime.UtcNow;
    public const byte PropPlayerTtl = GameProp.PlayerTtl, PropEmptyRoomTtl = GameProp.EmptyRoomTtl, PropPlayerName = PlayerProp.NickName;

    public Room(string name) => Name = name;


    /// <summary>
    /// Missing or non-byte/int values give 0, which the master treats as unlimited.
    /// </summary>
    public int MaxPlayers => Props[GameProp.MaxPlayers] switch { byte b => b, int i => i, _ => 0 };
    /// <summary>
    /// Missing or non-bool values count as open; IsVisible below follows the same rule.
    /// </summary>
    public bool IsOpen => Props[GameProp.IsOpen] is bool b ? b : true;
    public bool IsVisible => Props[GameProp.IsVisible] is bool b ? b : true;

    /// <summary>Number of active actors; inactive ones are not counted.</summary>
    public int ActiveCount => Actors.Values.Count(a => !a.Inactive);

    /// <summary>The smallest actor number among the active; 0 = none present.</summary>
    public int MasterClientId => Actors.Values.Where(a => !a.Inactive).Select(a => a.Nr).DefaultIfEmpty(0).Min();

    /// <summary>
    /// Includes inactive actors; the lowest actor number wins on duplicates.
    /// </summary>
    public Actor? FindByUserId(string userId) => Actors.Values.FirstOrDefault(a => a.UserId == userId);

    public Hashtable GamePropsForClient() {
        var h = new Hashtable();
        foreach (DictionaryEntry e in Props) h[e.Key] = e.Value;
        // These two keys always overwrite any stored value.
        h[GameProp.MasterClientId] = MasterClientId;
        h[GameProp.PlayerCount] = (byte)ActiveCount;
        // The open/visible two are always present on the client.
        if (!h.ContainsKey(GameProp.IsOpen)) h[GameProp.IsOpen] = true;
        if (!h.ContainsKey(GameProp.IsVisible)) h[GameProp.IsVisible] = true;
        return h;
    }

    public Hashtable AllPlayerProps() {
        var h = new Hashtable();
        // Every actor is included, inactive ones too, keyed by actor number.
        foreach (var a in Actors.Values) h[a.Nr] = PlayerPropsForClient(a);
        return h;
    }

    /// <summary>Actor props with the actor's UserId and IsInactive keys, as Photon sends them on the client.</summary>
    public static Hashtable PlayerPropsForClient(Actor a) {
        var h = new Hashtable();
        foreach (DictionaryEntry e in a.Props) h[e.Key] = e.Value;
        // Keys 253 and 254 always overwrite the actor's own props; 255 is filled with "" only when
        // absent.
        h[PlayerProp.UserId] = a.UserId;
        h[PlayerProp.IsInactive] = a.Inactive;
        if (!h.ContainsKey(PlayerProp.NickName)) h[PlayerProp.NickName] = "";
        return h;
    }

    public int[] ActorList() => Actors.Values.Where(a => !a.Inactive).Select(a => a.Nr).ToArray();

    /// <summary>Merges incoming properties into the target (null value removes key); returns the changes only.</summary>
    public static Hashtable Merge(Hashtable target, Hashtable incoming) {
        var changed = new Hashtable();
        foreach (DictionaryEntry e in incoming) {
            if (e.Value == null) {
                if (target.ContainsKey(e.Key)) { target.Remove(e.Key); changed[e.Key] = null!; }
            }
            else {
                target[e.Key] = e.Value;
                changed[e.Key] = e.Value;
            }
        }

        return changed;
    }

    /// <summary>Compare-And-Swap: all the keys in the expected table must match the current values.</summary>
    public static bool CasMatches(Hashtable target, Hashtable expected) {
        // A null or empty expected table matches any target.
        if (expected == null) return true;
        foreach (DictionaryEntry e in expected) {
            // A key missing from the target reads as null, so it matches only an expected null.
            if (!ValuesEqual(target[e.Key], e.Value)) return false;
        }

        return true;
    }

    public static bool ValuesEqual(object? a, object? b) {
        // Null equals only null.
        if (a == null || b == null) return a == null && b == null;
        if (a is byte[] ba && b is byte[] bb) return ba.AsSpan().SequenceEqual(bb);
        // Arrays compare element by element through this method, so int[]{3} equals long[]{3}.
        if (a is Array aa && b is Array bb2) {
            if (aa.Length != bb2.Length) return false;
            for (int i = 0; i < aa.Length; i++) if (!ValuesEqual(aa.GetValue(i), bb2.GetValue(i))) return false;
            return true;
        }

        if (a is CustomValue ca && b is CustomValue cb) return ca.Code == cb.Code && ca.Data.AsSpan().SequenceEqual(cb.Data);
        // Numbers of different types (e.g. 3 and 3.0) compare numerically, two integers exactly; a string or bool is no number.
        if (a is string or bool || b is string or bool) return a.Equals(b);
        try {
            if (a is not (float or double) && b is not (float or double)) return Convert.ToInt64(a) == Convert.ToInt64(b);
            return Convert.ToDouble(a) == Convert.ToDouble(b);
        } catch { }

        return a.Equals(b);
    }
}

/// <summary>Registry of the rooms.</summary>
public static class Rooms {
    /// <summary>
    /// Every access to this dictionary holds Sync.
    /// </summary>
    private static readonly Dictionary<string, Room> _rooms = new();
    public static readonly object Sync = new();

    public static Room? Get(string name) {
        lock (Sync) return _rooms.TryGetValue(name, out var r) ? r : null;
    }

    public static Room GetOrCreate(string name, out bool created) {
        // Lookup and insert share one lock, so two callers asking for the same name get the same
        // Room.
        lock (Sync) {
            if (_rooms.TryGetValue(name, out var r)) { created = false; return r; }
            r = new Room(name);
            _rooms[name] = r;
            created = true;
            return r;
        }
    }

    public static void Remove(string name) {
        lock (Sync) _rooms.Remove(name);
    }

    /// <summary>
    /// Returns a copy so callers can iterate without the registry lock; rooms may be removed
    /// meanwhile.
    /// </summary>
    public static List<Room> All() {
        lock (Sync) return _rooms.Values.ToList();
    }

    public static int Count {
        get {
            lock (Sync) return _rooms.Count;
        }
    }
}
