// Build step for the OleDb stand-in: writes a copy of a reference System.Data.dll whose
// System.Data.OleDb types are non-public, so that the compiler sees only the stand-in's (types
// that other System.Data types name cannot be removed outright). Usage: HideOleDb <in> <out>.
// The copy is written beside <out> and moved into place, so builds running at once can share it.
using System;
using System.IO;
using Mono.Cecil;

internal static class Program
{
    private static int Main(string[] args)
    {
        if (args.Length != 2)
        {
            Console.Error.WriteLine("usage: HideOleDb <System.Data.dll> <output>");
            return 2;
        }
        string output = Path.GetFullPath(args[1]);
        if (File.Exists(output)) return 0;
        Directory.CreateDirectory(Path.GetDirectoryName(output));
        string temp = output + "." + Guid.NewGuid().ToString("N") + ".tmp";
        using (AssemblyDefinition assembly = AssemblyDefinition.ReadAssembly(args[0]))
        {
            foreach (TypeDefinition type in assembly.MainModule.Types)
                if (type.Namespace == "System.Data.OleDb" && type.IsPublic) type.IsPublic = false;
            assembly.Write(temp);
        }
        try
        {
            File.Move(temp, output);
        }
        catch (IOException)
        {
            // Another build put the same file there first.
            File.Delete(temp);
            if (!File.Exists(output)) throw;
        }
        return 0;
    }
}
