// Stand-in for the lane machine's Omron PLC: console entry point.
// Usage: PlcStandIn.exe [port (default 5000)] [seed file (default plcseed.txt beside the program)]
using System;
using System.Threading;

namespace PlcStandIn
{
    static class Program
    {
        static void Main(string[] args)
        {
            var server = new PlcServer(args.Length > 0 ? int.Parse(args[0]) : 5000, args.Length > 1 ? args[1] : null);
            server.Start();
            Console.WriteLine("PLC stand-in listening on 127.0.0.1:" + server.Port);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
