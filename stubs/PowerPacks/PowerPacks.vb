' Stand-in for Microsoft.VisualBasic.PowerPacks (shapes and the VB6 Printer), which is not on Linux.
Namespace Microsoft.VisualBasic.PowerPacks
End Namespace
