' Declares a public class in this namespace that defines no members.
Namespace BrateVia
Public Class MFProperties


End Class
End Namespace
