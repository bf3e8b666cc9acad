' The tests (VBTests) reach the program's Friend members: My.Settings, Common and the designers' controls.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("VBTests")>
