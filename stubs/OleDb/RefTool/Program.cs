// Build tool of the OleDb stand-in (not part of the suite at run time).
// Copies the reference System.Data.dll with every type of namespace System.Data.OleDb moved to
// System.Data.OleDbHidden: VB reports a type defined by two references as ambiguous, and removing
// the types instead breaks references inside System.Data.
using System;
using System.IO;
using Mono.Cecil;

static class Program
{
    static int Main(string[] args)
    {
        if (args.Length != 2) { Console.Error.WriteLine("usage: OleDbRefTool <System.Data.dll> <output.dll>"); return 2; }
        var resolver = new DefaultAssemblyResolver();
        resolver.AddSearchDirectory(Path.GetDirectoryName(Path.GetFullPath(args[0])));
        var asm = AssemblyDefinition.ReadAssembly(args[0], new ReaderParameters { AssemblyResolver = resolver });
        int moved = 0;
        foreach (TypeDefinition t in asm.MainModule.Types)
            if (t.Namespace == "System.Data.OleDb") { t.Namespace = "System.Data.OleDbHidden"; moved++; }
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(args[1])));
        asm.Write(args[1]);
        Console.WriteLine("OleDbRefTool: " + moved + " types moved, " + args[1]);
        return 0;
    }
}
