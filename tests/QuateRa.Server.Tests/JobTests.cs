/*
 * Exercises the client jobs end to end over UDP against the name, master and game servers of the
 * shared `Servers` fixture. Most room tests get game-server connections through `Servers.Enter`,
 * which authenticates on the master, takes the address and secret it returns, and repeats the
 * create or join on the game server. Each test makes a fresh room name with `Servers.Room`, so
 * tests never meet in one room even though the servers stay up across them. The helpers below
 * raise events, collect raised event codes and unwrap hashtable parameters.
 */
using System.Collections;
using QuateRa.Protocol;
using QuateRa.Services;
using Xunit;

namespace QuateRa.Server.Tests;

/// <summary>One test per job a game client relies on, over UDP against the servers in the fixture.</summary>
[Collection("servers")]
public sealed class JobTests(Servers s)
{
    /// <summary>
    /// Puts the event code into the caller's own dictionary, overwriting any code already there,
    /// and fails the test unless the raise operation returns result 0.
    /// </summary>
    internal static void Raise(Client c, byte code, Dictionary<byte, object?> p)
    {
        p[Pk.Code] = code;
        Assert.Equal(0, c.Request(Op.Raise, p).Rc);
    }

    /// <summary>
    /// Keeps only messages of type 4 with a code below 200. The codes the tests raise are 1 to 9,
    /// while the join, leave and property events they await are 253 to 255, so only raised events
    /// remain. The array keeps arrival order, and the tests compare it order-sensitively.
    /// </summary>
    static byte[] GameEvents(Client c) => c.Drain().Where(m => m.Type == 4 && m.Code < 200).Select(m => m.Code).ToArray();

    /// <summary>
    /// Fails the test unless the value is a `Hashtable`, then returns it typed, so nested lookups
    /// such as `Table(Table(x)[1])` read in one line.
    /// </summary>
    static Hashtable Table(object? v) => Assert.IsType<Hashtable>(v);

    /// <summary>
    /// Runs once with minor 6 and once with minor 8. The echo must return the string, the int and
    /// the string array unchanged in either format.
    /// </summary>
    [Theory]
    [InlineData((byte)6)]
    [InlineData((byte)8)]
    public void Handshake_and_init_choose_the_format_the_internal_echo_answers_in(byte minor)
    {
        using var c = Client.Open(Servers.Host, s.NsPort, minor);
        c.Send(c.Message(6, 1, new() { [1] = "echo", [2] = 123456, [3] = new[] { "a", "b" } }));
        var r = c.Next(m => m.Type == 7 && m.Code == 1);
        Assert.Equal("echo", r[1]);
        Assert.Equal(123456, r[2]);
        Assert.Equal(new[] { "a", "b" }, r[3]);
    }

    [Fact]
    public void Key_exchange_then_an_encrypted_request()
    {
        using var c = Client.Open(Servers.Host, s.MasterPort);
        var crypto = new PhotonCrypto();
        // Sends the client's public key as parameter 1 of a type 6, code 0 message. The type 7,
        // code 0 reply carries the server's key in its parameter 1.
        c.Send(c.Message(6, 0, new() { [1] = crypto.PublicKey }));
        crypto.DeriveSharedKey(Assert.IsType<byte[]>(c.Next(m => m.Type == 7 && m.Code == 0)[1]));
        var plain = c.Message(2, Op.Auth, new() { [216] = "token=" + Servers.Jwt("kx") });
        // Keeps the two fixed leading bytes in the clear and encrypts only the rest of the plain
        // auth message, from index 2 on.
        c.Send([0xF3, 0x82, .. crypto.Encrypt(plain[2..])!]);
        var r = c.Next(m => m.Type == 3 && m.Code == Op.Auth);
        Assert.Equal(0, r.Rc);
        Assert.Equal("kx", r[Pk.UserId]);
    }

    [Fact]
    public void Name_server_lists_the_region_and_its_master()
    {
        using var c = Client.Open(Servers.Host, s.NsPort);
        var r = c.Request(Op.Regions);
        Assert.Equal(new[] { "us" }, r[210]);
        Assert.Equal(new[] { $"{Servers.Host}:{s.MasterPort}" }, r[Pk.Address]);
    }

    [Fact]
    public void Master_takes_a_signed_token_and_refuses_a_bad_one()
    {
        using var c = Client.Open(Servers.Host, s.MasterPort);
        // A lobby request before any authentication is refused with -3.
        Assert.Equal(-3, c.Request(Op.Lobby).Rc);
        // A token signed with a key other than the server's gets 32755.
        Assert.Equal(32755, c.Request(Op.Auth, new() { [216] = "token=" + Servers.Jwt("mallory", "another key") }).Rc);
        // Passes the token inside a JSON `accessToken` field rather than the `token=` form used
        // elsewhere; both forms must authenticate.
        var r = c.Request(Op.Auth, new() { [216] = "{\"accessToken\":\"" + Servers.Jwt("alice") + "\"}" });
        Assert.Equal(0, r.Rc);
        Assert.Equal("alice", r[Pk.UserId]);
        Assert.NotEmpty(Assert.IsType<string>(r[Pk.Secret]));
        Assert.IsType<int>(c.Event(226)[227]);   // app stats follow
    }

    [Fact]
    public void Joining_the_lobby_pushes_the_game_list()
    {
        var room = Servers.Room();
        // The room properties mix byte keys 255 and 250 with the string key `lvl`, and 250 lists
        // `lvl`. The lobby entry checked below must carry both 255 and `lvl`.
        var props = new Hashtable { [(byte)255] = (byte)4, ["lvl"] = 3, [(byte)250] = new[] { "lvl" } };
        var (a, _) = s.Enter("lobby-a", room, p: new() { [Pk.GameProps] = props });
        using var _a = a;
        using var m = s.Master("lobby-b");
        Assert.Equal(0, m.Request(Op.Lobby).Rc);
        // Event 230 holds at key 222 a table keyed by room name; the entry for this room is itself
        // a table.
        var info = Table(Table(m.Event(230)[222])[room]);
        Assert.Equal((byte)1, info[(byte)252]);
        Assert.Equal((byte)4, info[(byte)255]);
        Assert.Equal(3, info["lvl"]);
        Assert.True(Table(m.Request(Op.GameList)[222]).ContainsKey(room));
        Assert.Equal(0, m.Request(Op.LeaveLobby).Rc);
    }

    [Fact]
    public void Create_goes_through_the_master_to_the_game_server()
    {
        var room = Servers.Room();
        using var m = s.Master("create-a");
        var r = m.Request(Op.Create, new() { [Pk.RoomName] = room });
        Assert.Equal(s.GameAddress, r[Pk.Address]);
        using var g = s.Game(s.GameAddress, Assert.IsType<string>(r[Pk.Secret]));
        var j = g.Request(Op.Create, new() { [Pk.RoomName] = room });
        Assert.Equal(1, j[Pk.ActorNr]);
        Assert.Equal(new[] { 1 }, j[Pk.ActorList]);
        Assert.Equal(new[] { 1 }, g.Event(255, 1)[Pk.ActorList]);
        // Once the room exists, a second create with the same name on the master fails with 32766.
        Assert.Equal(32766, m.Request(Op.Create, new() { [Pk.RoomName] = room }).Rc);
    }

    [Fact]
    public void Join_adds_an_actor_the_others_see()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("join-a", room);
        var (b, r) = s.Enter("join-b", room, Op.Join);
        using var _a = a; using var _b = b;
        Assert.Equal(2, r[Pk.ActorNr]);
        Assert.Equal(new[] { 1, 2 }, r[Pk.ActorList]);
        Assert.Equal("join-a", Table(Table(r[Pk.PlayerProps])[1])[(byte)255]);
        Assert.Equal("join-b", Table(a.Event(255, 2)[Pk.PlayerProps])[(byte)255]);
        using var m = s.Master("join-c");
        // Joining a name that was never created fails with 32758.
        Assert.Equal(32758, m.Request(Op.Join, new() { [Pk.RoomName] = Servers.Room() }).Rc);
    }

    [Fact]
    public void Join_random_matches_on_room_properties()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("random-a", room, p: new() { [Pk.GameProps] = new Hashtable { ["tag"] = room } });
        using var _a = a;
        using var m = s.Master("random-b");
        var r = m.Request(Op.JoinRandom, new() { [Pk.GameProps] = new Hashtable { ["tag"] = room } });
        Assert.Equal(room, r[Pk.RoomName]);
        Assert.Equal(s.GameAddress, r[Pk.Address]);
        // No room carries the tag `none`, so join-random fails with 32760.
        Assert.Equal(32760, m.Request(Op.JoinRandom, new() { [Pk.GameProps] = new Hashtable { ["tag"] = "none" } }).Rc);
    }

    [Fact]
    public void Events_go_to_others_all_the_master_client_or_target_actors()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("ev-a", room);
        var (b, _) = s.Enter("ev-b", room, Op.Join);
        var (c, _) = s.Enter("ev-c", room, Op.Join);
        using var _a = a; using var _b = b; using var _c = c;
        // Actors are a=1, b=2, c=3. Event 1 has no receivers set and reaches b and c but not a.
        // Event 2, with receivers 1, reaches all three. Event 3, raised by b with receivers 2,
        // reaches only a, the master client. Event 4 targets actor 3 only.
        Raise(a, 1, new() { [Pk.Data] = "x" });
        Raise(a, 2, new() { [Pk.Receivers] = (byte)1 });
        Raise(b, 3, new() { [Pk.Receivers] = (byte)2 });
        Raise(a, 4, new() { [Pk.ActorList] = new[] { 3 } });
        var e = b.Event(1);
        Assert.Equal((1, "x"), ((int)e[Pk.ActorNr]!, (string)e[Pk.Data]!));
        // b's event 1 was already taken by `b.Event(1)`, so b's drain holds only 2, while c's
        // holds 1, 2 and 4.
        Assert.Equal(new byte[] { 2, 3 }, GameEvents(a));
        Assert.Equal(new byte[] { 2 }, GameEvents(b));
        Assert.Equal(new byte[] { 1, 2, 4 }, GameEvents(c));
    }

    [Fact]
    public void A_cached_event_is_replayed_to_a_later_joiner()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("cache-a", room);
        using var _a = a;
        // Cache value 4 keeps the event in the room, so b, joining afterwards, still receives it
        // with actor 1 as sender.
        Raise(a, 9, new() { [Pk.Cache] = (byte)4, [Pk.Data] = "kept" });
        var (b, _) = s.Enter("cache-b", room, Op.Join);
        using var _b = b;
        var e = b.Event(9);
        Assert.Equal(1, e[Pk.ActorNr]);
        Assert.Equal("kept", e[Pk.Data]);
    }

    [Fact]
    public void Properties_are_set_broadcast_compared_and_read_back()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("props-a", room);
        var (b, _) = s.Enter("props-b", room, Op.Join);
        using var _a = a; using var _b = b;
        Assert.Equal(0, a.Request(Op.SetProps, new() { [Pk.Props] = new Hashtable { ["k"] = 1 }, [Pk.Broadcast] = true }).Rc);
        var e = b.Event(253);
        // Target 0 in event 253 marks a change to room properties rather than to an actor's.
        Assert.Equal(0, e[Pk.Target]);
        Assert.Equal(1, Table(e[Pk.Props])["k"]);
        // The stored `k` is 1, so expecting 2 fails with -2 and `k` stays 1. b's next call expects
        // 1, matches, and sets 4.
        Assert.Equal(-2, a.Request(Op.SetProps, new() { [Pk.Props] = new Hashtable { ["k"] = 3 }, [Pk.Expected] = new Hashtable { ["k"] = 2 } }).Rc);
        Assert.Equal(0, b.Request(Op.SetProps, new() { [Pk.Props] = new Hashtable { ["k"] = 4 }, [Pk.Expected] = new Hashtable { ["k"] = 1 } }).Rc);
        Assert.Equal(0, b.Request(Op.SetProps, new() { [Pk.ActorNr] = 2, [Pk.Props] = new Hashtable { ["hp"] = 5 } }).Rc);
        var g = a.Request(Op.GetProps);
        Assert.Equal(4, Table(g[Pk.GameProps])["k"]);
        Assert.Equal(5, Table(Table(g[Pk.PlayerProps])[2])["hp"]);
    }

    [Fact]
    public void Interest_groups_decide_who_gets_a_group_event()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("groups-a", room);
        var (b, _) = s.Enter("groups-b", room, Op.Join);
        using var _a = a; using var _b = b;
        Assert.Equal(0, b.Request(Op.Groups, new() { [Pk.Add] = new byte[] { 5 } }).Rc);
        // b is in group 5 when event 5 is raised and out of it when event 6 is raised, so b's
        // drain holds only 5.
        Raise(a, 5, new() { [Pk.Group] = (byte)5 });
        Assert.Equal(0, b.Request(Op.Groups, new() { [Pk.Remove] = new byte[] { 5 } }).Rc);
        Raise(a, 6, new() { [Pk.Group] = (byte)5 });
        Assert.Equal(new byte[] { 5 }, GameEvents(b));
    }

    [Fact]
    public void Leave_removes_the_actor_and_passes_on_the_master_client()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("leave-a", room);
        var (b, _) = s.Enter("leave-b", room, Op.Join);
        using var _a = a; using var _b = b;
        Assert.Equal(0, a.Request(Op.Leave).Rc);
        // Event 254 from actor 1 reports a full, not inactive, leave and names actor 2 as the new
        // master client. Only actor 2 remains in the player properties.
        var e = b.Event(254, 1);
        Assert.Equal(false, e[Pk.IsInactive]);
        Assert.Equal(2, e[Pk.Master]);
        Assert.Equal(new object[] { 2 }, Table(b.Request(Op.GetProps)[Pk.PlayerProps]).Keys.Cast<object>());
    }

    [Fact]
    public void Leave_as_inactive_then_rejoin_within_PlayerTtl()
    {
        var room = Servers.Room();
        // A `PlayerTtl` of 60 000 ms keeps a departed actor's slot long enough for the rejoin
        // below.
        var (a, _) = s.Enter("rejoin-a", room, p: new() { [Pk.PlayerTtl] = 60_000 });
        var (b, _) = s.Enter("rejoin-b", room, Op.Join);
        using var _a = a;
        // Consumes b's first join event, so the wait after the rejoin can only match the new one.
        a.Event(255, 2);
        Assert.Equal(0, b.Request(Op.Leave, new() { [Pk.IsInactive] = true }).Rc);
        b.Dispose();
        Assert.Equal(true, a.Event(254, 2)[Pk.IsInactive]);
        // Same user with join mode 3, which gets back actor number 2 instead of a new one.
        var (b2, r) = s.Enter("rejoin-b", room, Op.Join, new() { [Pk.JoinMode] = (byte)3 });
        using var _b2 = b2;
        Assert.Equal(2, r[Pk.ActorNr]);
        Assert.Equal(new[] { 1, 2 }, a.Event(255, 2)[Pk.ActorList]);
    }

    [Fact]
    public void A_lost_connection_leaves_its_actor_inactive()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("lost-a", room, p: new() { [Pk.PlayerTtl] = 60_000 });
        var (b, _) = s.Enter("lost-b", room, Op.Join);
        using var _a = a;
        // Closes b without a leave request. Actor 2 must then show as inactive, with true at key
        // 254 in its properties.
        b.Dispose();
        Assert.Equal(true, a.Event(254, 2)[Pk.IsInactive]);
        Assert.Equal(true, Table(Table(a.Request(Op.GetProps)[Pk.PlayerProps])[2])[(byte)254]);
    }

    [Fact]
    public void Sweep_expires_an_inactive_actor_then_removes_the_empty_room()
    {
        var room = Servers.Room();
        // Both TTLs are 200 ms, so the 300 ms sleeps below outlast them before each direct `Sweep`
        // call.
        var (a, _) = s.Enter("sweep-a", room, p: new() { [Pk.PlayerTtl] = 200, [Pk.EmptyTtl] = 200 });
        var (b, _) = s.Enter("sweep-b", room, Op.Join);
        using var _a = a; using var _b = b;
        Assert.Equal(0, b.Request(Op.Leave, new() { [Pk.IsInactive] = true }).Rc);
        // Takes the inactive-leave event first, so the next 254 from actor 2 is the one the sweep
        // sends when the TTL expires.
        a.Event(254, 2);
        Thread.Sleep(300);
        GameService.Sweep();
        Assert.Equal(false, a.Event(254, 2)[Pk.IsInactive]);
        Assert.Equal(0, a.Request(Op.Leave).Rc);
        using var m = s.Master("sweep-c");
        Assert.Equal(0, m.Request(Op.Join, new() { [Pk.RoomName] = room }).Rc);   // EmptyRoomTtl keeps it a while
        Thread.Sleep(300);
        GameService.Sweep();
        // After the room's empty TTL passes and a sweep runs, joining it fails as if it had never
        // existed.
        Assert.Equal(32758, m.Request(Op.Join, new() { [Pk.RoomName] = room }).Rc);
    }

    [Fact]
    public void Find_friends_and_lobby_stats()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("friends-a", room);
        using var _a = a;
        using var m = s.Master("friends-b");
        // Asks about one user who is in a room and one who is unknown. The online flags come back
        // as true and false, and the room names as the room and an empty entry.
        var r = m.Request(Op.Friends, new() { [1] = new[] { "friends-a", "friends-nobody" } });
        Assert.Equal(new object[] { true, false }, Assert.IsType<TypedArray>(r[1]).Items);
        Assert.Equal(new[] { room, "" }, r[2]);
        var st = m.Request(Op.LobbyStats);
        // With a still in its room, the first entry of each stats array must be at least 1.
        Assert.InRange(Assert.IsType<int[]>(st[228])[0], 1, int.MaxValue);
        Assert.InRange(Assert.IsType<int[]>(st[229])[0], 1, int.MaxValue);
    }
}
