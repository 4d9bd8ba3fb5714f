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

// Operation codes handled by the game server.
public enum OperationCode : byte
{
    /// <summary>
    /// Codes are the client's wire values, so they must not be renumbered.
    /// </summary>
    JoinGame = 226,
    CreateGame = 227,
    LeaveGame = 254,
    RaiseEvent = 253,
    SetProperties = 252,
    GetProperties = 251,
    ChangeGroups = 248,
}

// Operation and event parameter keys.
public static class ParameterCode
{
    /// <summary>
    /// Keys are single bytes counting down from 255, as in GameProp, but form their own set.
    /// </summary>
    public const byte RoomName = 255;
    public const byte ActorNr = 254;
    public const byte TargetActorNr = 253;
    public const byte ActorList = 252;
    public const byte Properties = 251;
    public const byte Broadcast = 250;
    public const byte PlayerProperties = 249;
    public const byte GameProperties = 248;
    public const byte Cache = 247;
    public const byte ReceiverGroup = 246;
    public const byte Data = 245;
    public const byte Code = 244;
    public const byte Interestgroup = 240;
    public const byte Remove = 239;
    public const byte Add = 238;
    public const byte EmptyRoomTtl = 236;
    public const byte PlayerTtl = 235;
    public const byte IsInactive = 233;
    public const byte ExpectedValues = 231;
    public const byte JoinMode = 215;
    /// <summary>
    /// As an operation or event parameter; the room property of the same meaning is GameProp.MasterClientId.
    /// </summary>
    public const byte MasterClientId = 203;
}

// Events the game server raises itself.
public enum EventCode : byte
{
    Join = 255,
    Leave = 254,
    PropertiesChanged = 253,
}
