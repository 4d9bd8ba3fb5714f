/*
 * Reads the public host and three ports from the environment, then starts the name, master and
 * game UDP servers, each with a LoadBalancingApp in its role. Ctrl+C or process exit cancels one
 * shared token that stops all servers and a once-a-second GameService.Sweep loop, and Main waits
 * for all four.
 */
using QuateRa.Net;
using QuateRa.Protocol;
using QuateRa.Services;

internal class Program
{
    private static async Task Main(string[] args)
    {
        // What the client is told lives behind a domain or an IP. Must be reachable: nothing else works if this is wrong.
        string host = Environment.GetEnvironmentVariable("QUATERA_PUBLIC_HOST") ?? "127.0.0.1";

        // int.Parse throws on a non-numeric value, so a malformed port variable stops startup
        // before any server exists.
        int nsPort = int.Parse(Environment.GetEnvironmentVariable("QUATERA_NS_PORT") ?? "5058");
        int masterPort = int.Parse(Environment.GetEnvironmentVariable("QUATERA_MASTER_PORT") ?? "5055");
        int gamePort = int.Parse(Environment.GetEnvironmentVariable("QUATERA_GAME_PORT") ?? "5056");

        var cts = new CancellationTokenSource();
        // Setting e.Cancel keeps the process alive so everything winds down through the token.
        Console.CancelKeyPress += (_, e) => { e.Cancel = true; cts.Cancel(); };
        AppDomain.CurrentDomain.ProcessExit += (_, _) => cts.Cancel();

        var ns = new PhotonUdpServer("name", nsPort);
        var master = new PhotonUdpServer("master", masterPort);
        var game = new PhotonUdpServer("game", gamePort);

        _ = new LoadBalancingApp(Role.NameServer, ns, host, masterPort, gamePort);
        _ = new LoadBalancingApp(Role.Master, master, host, masterPort, gamePort);
        _ = new LoadBalancingApp(Role.Game, game, host, masterPort, gamePort);

        Log.Info($"QuateRa starting: public host {host}, name/{nsPort} master/{masterPort} game/{gamePort}, " +
                 $"DH generator {PhotonCrypto.Generator}");

        // Reap games that nobody is coming back for.
        var sweep = Task.Run(async () =>
        {
            while (!cts.IsCancellationRequested)
            {
                // Cancellation during the delay ends the loop; a failing sweep is only logged, so
                // later sweeps still run.
                try { await Task.Delay(1000, cts.Token); } catch { break; }
                try
                {
                    GameService.Sweep();
                }
                catch (Exception e) { Log.Warn("sweep: " + e.Message); }
            }
        });

        await Task.WhenAll(ns.RunAsync(cts.Token), master.RunAsync(cts.Token), game.RunAsync(cts.Token), sweep);
    }
}
