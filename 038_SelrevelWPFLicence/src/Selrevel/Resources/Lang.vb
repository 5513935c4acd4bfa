' Empty module in the Selrevel.Resources namespace; it declares no members.
Imports Selrevel.WPF.Licence
Imports System.ComponentModel.Composition.Hosting
Imports System.Reflection
Imports System.Resources

Namespace Global.Selrevel.Resources
Module Lang
End Module
End Namespace
