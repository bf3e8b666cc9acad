// Stand-in for the Bluetooth serial module whose PIN Tools > Change PIN reads and sets. It keeps a
// 4-digit PIN (first argument, default 1234) and talks on stdin/stdout; socat gives it a
// pseudo-terminal for the Comm setting to name:
//   socat pty,link=/tmp/ttyBT,raw,echo=0 EXEC:"mono BluetoothStandIn.exe 1234"
// "PIN=?" CR is answered "PIN=nnnn" CR; "PIN=nnnn" CR sets the PIN and is answered "OK" CR;
// anything else is answered "ERROR" CR.
using System;
using System.Text;

namespace BluetoothStandIn
{
    static class Program
    {
        static void Main(string[] args)
        {
            string pin = args.Length > 0 ? args[0] : "1234";
            var input = Console.OpenStandardInput();
            var output = Console.OpenStandardOutput();
            var line = new StringBuilder();
            int b;
            while ((b = input.ReadByte()) >= 0)
            {
                if (b == '\n') continue;
                if (b != '\r') { line.Append((char)b); continue; }
                string command = line.ToString(), reply = "ERROR";
                line.Clear();
                if (command == "PIN=?") reply = "PIN=" + pin;
                else if (command.Length == 8 && command.StartsWith("PIN=") && IsDigits(command.Substring(4)))
                {
                    pin = command.Substring(4);
                    reply = "OK";
                }
                var r = Encoding.ASCII.GetBytes(reply + "\r");
                output.Write(r, 0, r.Length);
                output.Flush();
            }
        }

        static bool IsDigits(string s)
        {
            foreach (char c in s) if (c < '0' || c > '9') return false;
            return true;
        }
    }
}
