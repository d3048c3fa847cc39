Imports System.Runtime.CompilerServices

' The main program's tests (tests/crm.Tests) drive its screens, modules and designer controls,
' which are Friend.
<Assembly: InternalsVisibleTo("crm.Tests")>
