' Declares the Const_Definitions module, which has no members here.
Imports system
Imports system.IO
Imports System.Math


Module Const_Definitions

End Module
