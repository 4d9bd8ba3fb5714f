namespace QuateRa.Services;

public enum Role { NameServer, Master, Game }

// RaiseEvent cache command (the meaning of the event's msg-cache byte).
public static class Cache
{
    /// <summary>
    /// Each value is the cache byte carried by an event, so it must not be renumbered.
    /// </summary>
    public const byte DoNotCache = 0;
    public const byte MergeCache = 1;
    public const byte ReplaceCache = 2;
    public const byte RemoveCache = 3;
    public const byte AddToRoomCache = 4;
    public const byte AddToRoomCacheGlobal = 5;
    public const byte RemoveFromRoomCache = 6;
    public const byte RemoveFromRoomCacheForActorsLeft = 7;
    public const byte SliceIncreaseIndex = 10;
    public const byte SliceSetIndex = 11;
    public const byte SlicePurgeIndex = 12;
    public const byte SlicePurgeUpToIndex = 13;
}

// RaiseEvent target group.
public static class Receivers
{
    /// <summary>
    /// A zero byte means Others.
    /// </summary>
    public const byte Others = 0;
    public const byte All = 1;
    public const byte MasterClient = 2;
}

// Game (room) properties.
public static class GameProp
{
    /// <summary>
    /// Keys are single bytes counting down from 255 and are matched by exact value.
    /// </summary>
    public const byte MaxPlayers = 255;
    public const byte IsVisible = 254;
    public const byte IsOpen = 253;
    public const byte PlayerCount = 252;
    public const byte Removed = 251;
    public const byte PropsListedInLobby = 250;
    public const byte CleanupCacheOnLeave = 249;
    public const byte MasterClientId = 248;
    public const byte ExpectedUsers = 247;
    public const byte PlayerTtl = 246;
    public const byte EmptyRoomTtl = 245;
}

// Player properties.
public static class PlayerProp
{
    /// <summary>
    /// Player keys reuse the top byte values, kept apart from GameProp only by context.
    /// </summary>
    public const byte NickName = 255;
    public const byte IsInactive = 254;
    public const byte UserId = 253;
}
