' The program calls MultiPort's Friend members (Open, Close, IsOpen, ReadByte, DiscardInBuffer).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("PelviVia")>
