/*
 * Writes UTC-timestamped lines to standard output; Dbg prints only while Debug is true, which
 * starts true when QUATERA_DEBUG is exactly "1".
 */
namespace QuateRa.Services;

public static class Log
{
    public static bool Debug = Environment.GetEnvironmentVariable("QUATERA_DEBUG") == "1";
    public static void Info(string s) => Console.WriteLine($"{DateTime.UtcNow:HH:mm:ss.fff} {s}");
    public static void Warn(string s) => Console.WriteLine($"{DateTime.UtcNow:HH:mm:ss.fff} WARN {s}");
    public static void Dbg(string s) { if (Debug) Console.WriteLine($"{DateTime.UtcNow:HH:mm:ss.fff} dbg {s}"); }
}
