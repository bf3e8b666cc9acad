<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("VBTests")>
