' Stand-in for Microsoft.VisualBasic.Compatibility (the VB6 compatibility library), which is not on Linux.
Namespace Microsoft.VisualBasic.Compatibility.VB6
End Namespace
