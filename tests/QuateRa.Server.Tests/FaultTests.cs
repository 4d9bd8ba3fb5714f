/*
 * Exercises the servers of the shared fixture with hand-built traffic. It covers out-of-order and
 * resent fragments, fragments overtaking plain reliable messages, the 1.8 codecs alone and mixed
 * with 1.6, a stalled console during a connect, the unsigned user id setting and two room rules.
 * Each test waits for single messages through Echo, Event or Request, and a wait that finds
 * nothing throws TimeoutException and fails the test. Tests that change process-wide state restore
 * it in finally.
 */
using System.Collections;
using QuateRa.Protocol;
using QuateRa.Services;
using Xunit;
using static QuateRa.Server.Tests.JobTests;

namespace QuateRa.Server.Tests;

/// <summary>Faults in the rules the jobs rest on: transport ordering and reassembly, the 1.8 format, room rules.</summary>
[Collection("servers")]
public sealed class FaultTests(Servers s)
{
    /// <summary>
    /// A type 6 code 1 message comes back as a type 7 code 1 reply with the same parameters.
    /// </summary>
    static Msg Echo(Client c) => c.Next(m => m.Type == 7 && m.Code == 1);

    [Fact]
    public void Fragments_are_reassembled_and_one_resent_after_its_set_is_only_acked()
    {
        using var c = Client.Open(Servers.Host, s.NsPort);
        var data = Enumerable.Range(0, 3000).Select(i => (byte)i).ToArray();
        // Fragment seqs continue from Seq, and the next line moves Seq past them so later Sends do
        // not reuse them.
        var big = Client.Fragments(c.Seq + 1, c.Message(6, 1, new() { [1] = data }), 3);
        c.Seq += 3;
        // The last and first fragments arrive together ahead of the middle one, so the server must
        // hold the partial set until it is complete.
        c.Packet(big[2], big[0]);
        c.Packet(big[1]);
        Assert.Equal(data, Echo(c)[1]);   // the reply comes back in fragments too
        // Each set's ack lost: the client resends a fragment of it after the server delivered the set.
        var sets = new List<byte[][]>();
        for (int i = 0; i < 17; i++)
        {
            sets.Add(Client.Fragments(c.Seq + 1, c.Message(6, 1, new() { [1] = i }), 2));
            c.Seq += 2;
            c.Packet(sets[i]);
            Assert.Equal(i, Echo(c)[1]);
        }
        // Every resent first fragment belongs to a set already delivered; the final echo shows the
        // server dropped them all and kept the session.
        foreach (var f in sets) c.Packet(f[0]);
        c.Send(c.Message(6, 1, new() { [1] = "still connected" }));
        Assert.Equal("still connected", Echo(c)[1]);
    }

    [Fact]
    public void A_fragmented_message_arriving_early_keeps_the_reliable_order()
    {
        using var c = Client.Open(Servers.Host, s.NsPort);
        byte[] Text(string t) => c.Message(6, 1, new() { [1] = t });
        int first = c.Seq + 1;
        c.Packet(Client.Fragments(first + 1, Text("B"), 2));   // seqs 3-4 and 5 before 2
        c.Packet(Client.Cmd(6, first + 3, Text("C")));
        // A has the lowest seq but arrives last, so the server must deliver A first, then B once
        // both fragments are in, then C.
        c.Packet(Client.Cmd(6, first, Text("A")));
        // Four seqs were used: A, B's two fragments and C.
        c.Seq += 4;
        Assert.Equal(new object[] { "A", "B", "C" }, new[] { Echo(c)[1]!, Echo(c)[1]!, Echo(c)[1]! });
    }

    [Fact]
    public void A_1_8_client_gets_room_events_in_1_8()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("p18-a", room);
        // b joins with minor 8, so everything a does reaches b through the 1.8 codec.
        var (b, _) = s.Enter("p18-b", room, Op.Join, minor: 8);
        using var _a = a; using var _b = b;
        Raise(a, 7, new() { [Pk.Data] = new Hashtable { ["hp"] = 3 } });
        Assert.Equal(3, ((Hashtable)b.Event(7, 1)[Pk.Data]!)["hp"]);
        Assert.Equal(0, a.Request(Op.SetProps, new() { [Pk.Props] = new Hashtable { ["k"] = "v" } }).Rc);
        // The property change reaches b as event 253, with the changed properties under Pk.Props.
        Assert.Equal("v", ((Hashtable)b.Event(253)[Pk.Props]!)["k"]);
    }

    [Fact]
    public void Typed_arrays_go_out_in_1_8()
    {
        using var m = s.Master("typed-b", 8);
        // A friends query for one name answers with a TypedArray holding one false.
        Assert.Equal(new object[] { false }, ((TypedArray)m.Request(Op.Friends, new() { [1] = new[] { "typed-a" } })[1]!).Items);
        Assert.Equal(new byte[] { 0 }, m.Request(Op.LobbyStats)[212]);
        var (a, _) = s.Enter("typed-a", Servers.Room(), minor: 8);
        using var _a = a;
        // With Receivers set to 1 the sender gets its own event back, so a single 1.8 client is
        // enough.
        Raise(a, 8, new() { [Pk.Receivers] = (byte)1, [Pk.Data] = new TypedArray(5, [1.5f, -2f]) });   // 5: float in 1.8
        Assert.Equal(new object[] { 1.5f, -2f }, ((TypedArray)a.Event(8)[Pk.Data]!).Items);
    }

    [Fact]
    public void A_typed_dictionary_goes_from_1_8_to_1_8_in_an_event_and_a_room_property()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("td-a", room, minor: 8);
        var (b, _) = s.Enter("td-b", room, Op.Join, minor: 8);
        using var _a = a; using var _b = b;
        var d = new TypedDictionary { KeyType = 3, ValueType = 9 };   // Dictionary<byte, int>
        d.Entries.AddRange([new((byte)1, 0), new((byte)2, -500)]);
        Raise(a, 9, new() { [Pk.Data] = d });
        Assert.Equal(d.Entries, ((TypedDictionary)b.Event(9, 1)[Pk.Data]!).Entries);
        Assert.Equal(0, a.Request(Op.SetProps, new() { [Pk.Props] = new Hashtable { ["td"] = d } }).Rc);
        // A third client joins after the property was set, so the dictionary has to survive
        // storage in the room as well as relay.
        var (c, r) = s.Enter("td-c", room, Op.Join, minor: 8);
        using var _c = c;
        Assert.Equal(0, r.Rc);
        Assert.Equal(d.Entries, ((TypedDictionary)((Hashtable)c.Request(Op.GetProps)[Pk.GameProps]!)["td"]!).Entries);
    }

    [Fact]
    public void Typed_arrays_and_dictionaries_go_between_1_6_and_1_8()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("mix-16", room);
        var (b, _) = s.Enter("mix-18", room, Op.Join, minor: 8);
        using var _a = a; using var _b = b;
        // The element codes differ between formats ('f' in 1.6, 5 in 1.8), and only Items are
        // compared, not the type code.
        Raise(a, 10, new() { [Pk.Data] = new TypedArray((byte)'f', [1.5f]) });
        Assert.Equal(new object[] { 1.5f }, ((TypedArray)b.Event(10, 1)[Pk.Data]!).Items);
        Raise(b, 11, new() { [Pk.Data] = new TypedArray(5, [-2f]) });   // 5: float in 1.8
        Assert.Equal(new object[] { -2f }, ((TypedArray)a.Event(11, 2)[Pk.Data]!).Items);
        var d16 = new TypedDictionary { KeyType = (byte)'b', ValueType = (byte)'i' };   // Dictionary<byte, int> in 1.6
        var d18 = new TypedDictionary { KeyType = 3, ValueType = 9 };                   // and in 1.8
        d16.Entries.Add(new((byte)1, 7)); d18.Entries.Add(new((byte)2, -500));
        Raise(a, 12, new() { [Pk.Data] = d16 });
        Assert.Equal(d16.Entries, ((TypedDictionary)b.Event(12, 1)[Pk.Data]!).Entries);
        Raise(b, 13, new() { [Pk.Data] = d18 });
        Assert.Equal(d18.Entries, ((TypedDictionary)a.Event(13, 2)[Pk.Data]!).Entries);
    }

    /// <summary>Holds the server's "connect from" line, as a stalled console does, while its maintenance runs.</summary>
    sealed class SlowConsole(TextWriter inner) : TextWriter
    {
        public override System.Text.Encoding Encoding => inner.Encoding;
        public override void WriteLine(string? line)
        {
            // Only WriteLine(string) is slowed, by 200 ms for each matching line.
            if (line?.Contains("connect from") == true) Thread.Sleep(200);
            inner.WriteLine(line);
        }
    }

    [Fact]
    public void A_new_peer_on_a_server_up_for_more_than_the_timeout_is_kept_while_its_connect_is_logged()
    {
        // Waits until the fixture has been up for 12.5 s; Math.Max gives a zero sleep when it
        // already has.
        Thread.Sleep(Math.Max(0, 12_500 - (int)s.Age.ElapsedMilliseconds));
        var console = Console.Out;
        // Console.Out is process-wide, so all server output goes through the slow writer until
        // finally restores it.
        Console.SetOut(new SlowConsole(console));
        try
        {
            using var c = Client.Open(Servers.Host, s.NsPort);
            c.Send(c.Message(6, 1, new() { [1] = "kept" }));
            Assert.Equal("kept", Echo(c)[1]);
        }
        finally { Console.SetOut(console); }
    }

    [Fact]
    public void An_unsigned_user_id_is_taken_only_when_the_setting_allows_it()
    {
        using var c = Client.Open(Servers.Host, s.MasterPort);
        // With the setting off, an Auth carrying only a user id gets return code 32755.
        Assert.Equal(32755, c.Request(Op.Auth, new() { [Pk.UserId] = "bob" }).Rc);
        // A static setting, reset in finally so later tests see the default.
        LoadBalancingApp.AllowUnsignedUserId = true;
        try { Assert.Equal("bob", c.Request(Op.Auth, new() { [Pk.UserId] = "bob" })[Pk.UserId]); }
        finally { LoadBalancingApp.AllowUnsignedUserId = false; }
    }

    [Fact]
    public void A_closed_room_takes_its_creator_but_not_a_rejoin_only_stranger()
    {
        var room = Servers.Room();
        // The room is created with game property 253 set to false, and the creator still gets Rc
        // 0.
        var (a, r) = s.Enter("closed-a", room, p: new() { [Pk.GameProps] = new Hashtable { [(byte)253] = false } });
        using var _a = a;
        Assert.Equal(0, r.Rc);
        using var m = s.Master("closed-b");
        using var b = s.Game(s.GameAddress, m.Secret);
        // A second player with its own master secret asks with JoinMode 3 and gets 32764.
        Assert.Equal(32764, b.Request(Op.Join, new() { [Pk.RoomName] = room, [Pk.JoinMode] = (byte)3 }).Rc);
    }

    [Fact]
    public void A_room_with_PlayerTtl_outlives_its_last_player_going_inactive()
    {
        var room = Servers.Room();
        var (a, _) = s.Enter("kept-a", room, p: new() { [Pk.PlayerTtl] = 60_000 });
        // a leaves inactive under a 60 s PlayerTtl, then drops its connection.
        Assert.Equal(0, a.Request(Op.Leave, new() { [Pk.IsInactive] = true }).Rc);
        a.Dispose();
        // The same user id joins with JoinMode 3, and getting actor number 1 back shows the room
        // and a's slot were kept.
        var (a2, r) = s.Enter("kept-a", room, Op.Join, new() { [Pk.JoinMode] = (byte)3 });
        using var _a2 = a2;
        Assert.Equal(1, r[Pk.ActorNr]);
    }
}
