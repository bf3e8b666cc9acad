// Stand-in for EnhancedSerialPort.SerialPort (the EnhancedSerialPort library, which can't be had here).
// It hands every call on to System.IO.Ports.SerialPort; only its events differ: DataReceived takes
// no parameters and ErrorReceived only the SerialErrorReceivedEventArgs, as 001's MultiPort handles them.
using System.IO.Ports;

namespace EnhancedSerialPort
{
    public class SerialPort : System.ComponentModel.Component
    {
        private readonly System.IO.Ports.SerialPort port = new System.IO.Ports.SerialPort();

        public event System.Action DataReceived;
        public event System.Action<SerialErrorReceivedEventArgs> ErrorReceived;

        public SerialPort()
        {
            port.DataReceived += (s, e) => DataReceived?.Invoke();
            port.ErrorReceived += (s, e) => ErrorReceived?.Invoke(e);
        }

        public string PortName { get => port.PortName; set => port.PortName = value; }
        public int BaudRate { get => port.BaudRate; set => port.BaudRate = value; }
        public Parity Parity { get => port.Parity; set => port.Parity = value; }
        public int DataBits { get => port.DataBits; set => port.DataBits = value; }
        public StopBits StopBits { get => port.StopBits; set => port.StopBits = value; }
        public int ReadTimeout { get => port.ReadTimeout; set => port.ReadTimeout = value; }
        public int WriteTimeout { get => port.WriteTimeout; set => port.WriteTimeout = value; }
        public int ReceivedBytesThreshold { get => port.ReceivedBytesThreshold; set => port.ReceivedBytesThreshold = value; }
        public int BytesToRead => port.BytesToRead;
        public bool IsOpen => port.IsOpen;

        public void Open() => port.Open();
        public void Close() => port.Close();
        public void Write(string text) => port.Write(text);
        public int ReadByte() => port.ReadByte();
        public void DiscardInBuffer() => port.DiscardInBuffer();

        protected override void Dispose(bool disposing)
        {
            if (disposing) port.Dispose();
            base.Dispose(disposing);
        }
    }
}
