// Exemple : compresse un fichier dans un zip, au niveau et avec le commentaire donnés.
using System;
using ZipFichier;

static class Program
{
    static int Main(string[] args)
    {
        if (args.Length < 4)
        {
            Console.WriteLine("usage : ZipFichier.Example.exe <fichier> <zip> <niveau> <commentaire>");
            return 1;
        }
        Console.WriteLine(ModuleZip.CompresseEnfichierZip(args[0], args[1], int.Parse(args[2]), args[3]));
        return 0;
    }
}
