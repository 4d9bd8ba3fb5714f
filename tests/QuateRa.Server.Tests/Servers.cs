using System.Diagnostics;
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography;
using System.Text;
using QuateRa.Net;
using QuateRa.Services;
using Xunit;

namespace QuateRa.Server.Tests;

/// <summary>
/// The name, master and game servers in this process, joined as Program.cs joins them, on free UDP ports. Rooms and
/// Guard are process-wide, so every test class shares this one fixture and runs in its collection, one at a time.
/// The sweep is not on a timer here: the test that needs it calls GameService.Sweep.
/// </summary>
public sealed class Servers : IDisposable
{
    public const string Host = "127.0.0.1";   // the public host setting, loopback
    public readonly Stopwatch Age = Stopwatch.StartNew();   // started before the servers' clocks
    public readonly int NsPort, MasterPort, GamePort;
    readonly CancellationTokenSource _cts = new();
    static int _rooms;

    public Servers()
    {
        // Guard reads its limits once, when first touched; the tests connect far more often than a player.
        Environment.SetEnvironmentVariable("QUATERA_CONNECTS_PER_IP_10S", "100000");
        Environment.SetEnvironmentVariable("QUATERA_MAX_PEERS_PER_IP", "100000");
        var probes = Enumerable.Range(0, 3).Select(_ => new Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)).ToList();
        probes.ForEach(p => p.Bind(new IPEndPoint(IPAddress.Any, 0)));
        var ports = probes.Select(p => ((IPEndPoint)p.LocalEndPoint!).Port).ToList();
        probes.ForEach(p => p.Dispose());
        (NsPort, MasterPort, GamePort) = (ports[0], ports[1], ports[2]);

        var ns = new PhotonUdpServer("name", NsPort);
        var master = new PhotonUdpServer("master", MasterPort);
        var game = new PhotonUdpServer("game", GamePort);
        _ = new LoadBalancingApp(Role.NameServer, ns, Host, MasterPort, GamePort);
        _ = new LoadBalancingApp(Role.Master, master, Host, MasterPort, GamePort);
        _ = new LoadBalancingApp(Role.Game, game, Host, MasterPort, GamePort);
        foreach (var s in new[] { ns, master, game }) _ = s.RunAsync(_cts.Token);
    }

    public string GameAddress => $"{Host}:{GamePort}";

    public static string Room() => $"room-{Environment.ProcessId}-{Interlocked.Increment(ref _rooms)}";

    /// <summary>An HS256 token for the user, signed with the server's key unless another is given.</summary>
    public static string Jwt(string sub, string? key = null)
    {
        static string B64(byte[] b) => Convert.ToBase64String(b).TrimEnd('=').Replace('+', '-').Replace('/', '_');
        var signed = B64("{\"alg\":\"HS256\",\"typ\":\"JWT\"}"u8.ToArray()) + "." + B64(Encoding.UTF8.GetBytes($"{{\"sub\":\"{sub}\"}}"));
        return signed + "." + B64(HMACSHA256.HashData(Encoding.UTF8.GetBytes(key ?? Tokens.Key), Encoding.UTF8.GetBytes(signed)));
    }

    /// <summary>A client authenticated on the master with a signed token; the nickname is the user id.</summary>
    public Client Master(string user, byte minor = 6)
    {
        var c = Client.Open(Host, MasterPort, minor);
        var r = c.Request(Op.Auth, new() { [216] = "token=" + Jwt(user), [209] = user });
        Assert.Equal(0, r.Rc);
        c.Secret = (string)r[Pk.Secret]!;
        return c;
    }

    /// <summary>A client authenticated on the game server at the address with the master's secret.</summary>
    public Client Game(string address, string secret, byte minor = 6)
    {
        var g = Client.Open(address, minor);
        Assert.Equal(0, g.Request(Op.Auth, new() { [Pk.Secret] = secret }).Rc);
        return g;
    }

    /// <summary>
    /// Create (227) or join (226) a room as a client does: the master hands out the game server and a secret, then the
    /// same operation, with the extra parameters, goes to the game server. Returns the game connection and its reply.
    /// </summary>
    public (Client, Msg) Enter(string user, string room, byte op = Op.Create, Dictionary<byte, object?>? p = null, byte minor = 6)
    {
        string address, secret;
        using (var m = Master(user))
        {
            var r = m.Request(op, new() { [Pk.RoomName] = room });
            Assert.Equal(0, r.Rc);
            (address, secret) = ((string)r[Pk.Address]!, (string)r[Pk.Secret]!);
        }
        var g = Game(address, secret, minor);
        p ??= new();
        p[Pk.RoomName] = room;
        return (g, g.Request(op, p));
    }

    public void Dispose() => _cts.Cancel();
}

[CollectionDefinition("servers")]
public sealed class ServersCollection : ICollectionFixture<Servers> { }
