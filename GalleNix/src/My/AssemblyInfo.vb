Imports System.Runtime.InteropServices

' The assembly's Guid names the global mutex that Common.GetGlobalMutex takes.
<Assembly: Guid("e2a7011f-5730-48df-871b-e41892ba025b")>
