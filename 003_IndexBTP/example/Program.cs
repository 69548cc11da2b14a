// Exemple : lit le fichier IndexBTP donné, affiche chaque index avec ses valeurs datées,
// puis le réécrit sous le second nom.
using System;
using System.IO;
using System.Xml.Serialization;
using IndexBTP;

static class Program
{
    static int Main(string[] args)
    {
        if (args.Length < 2)
        {
            Console.WriteLine("usage : IndexBTP.Example.exe <fichier.xml> <copie.xml>");
            return 1;
        }
        // One serializer reads args[0] and writes the same object to args[1], so the copy holds
        // only what deserialization kept.
        var serialiseur = new XmlSerializer(typeof(cls_XML_BTP));
        cls_XML_BTP btp;
        using (var lecteur = File.OpenRead(args[0]))
            btp = (cls_XML_BTP)serialiseur.Deserialize(lecteur);
        // When a list is null, ?? gives an empty list, so a file without indexes or values prints
        // nothing for them.
        foreach (var index in btp.indexes ?? new System.Collections.Generic.List<Index>())
        {
            Console.WriteLine("{0}\t{1}\t{2}", index.str_Groupe, index.str_Index, index.str_Intitule);
            foreach (var valeur in index.Valeurs ?? new System.Collections.Generic.List<Valeur>())
                Console.WriteLine("\t{0:yyyy-MM-ddTHH:mm:ss}\t{1}", valeur.Date, valeur.Value.ToString(System.Globalization.CultureInfo.InvariantCulture));
        }
        using (var ecrivain = File.Create(args[1]))
            serialiseur.Serialize(ecrivain, btp);
        return 0;
    }
}
