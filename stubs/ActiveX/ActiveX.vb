' Stand-in for the common-controls ActiveX interop (AxMSComctlLib, MSComctlLib) and the other ActiveX/COM names.
Namespace AxMSComctlLib
End Namespace
