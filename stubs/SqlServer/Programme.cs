// Remplaçant de SQL Server (Microsoft SQL Server ne tourne pas ici) : point d'entrée du petit serveur TDS.
//   mono SqlServer.exe <port> <fichier-sqlite>             écoute sur 127.0.0.1 (port 0 : un port libre, affiché)
//   mono SqlServer.exe --script <fichier.sql> <fichier-sqlite>  exécute un script T-SQL (lots séparés par GO)
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace SqlServer
{
    public static class Programme
    {
        public static int Main(string[] args)
        {
            if (args.Length == 3 && args[0] == "--script")
                return ExecuterScript(args[1], args[2]);

            int intPort;
            if (args.Length != 2 || !int.TryParse(args[0], out intPort))
            {
                Console.Error.WriteLine("Usage : SqlServer.exe <port> <fichier-sqlite>");
                Console.Error.WriteLine("        SqlServer.exe --script <fichier.sql> <fichier-sqlite>");
                return 2;
            }

            string strFichier = Path.GetFullPath(args[1]);
            var ecoute = new TcpListener(IPAddress.Loopback, intPort);
            ecoute.Start();
            Console.WriteLine("SqlServer : écoute sur 127.0.0.1:" + ((IPEndPoint)ecoute.LocalEndpoint).Port + ", base " + strFichier);
            Console.Out.Flush();

            while (true)
            {
                TcpClient client = ecoute.AcceptTcpClient();
                var session = new SessionTds(client, strFichier);
                var fil = new Thread(session.Traiter) { IsBackground = true };
                fil.Start();
            }
        }

        #region "Mode script"

        /// <summary>Exécute un script T-SQL (lots séparés par des lignes GO) sur le fichier SQLite.</summary>
        private static int ExecuterScript(string strScript, string strFichier)
        {
            string strTexte = File.ReadAllText(strScript);
            string[] lots = System.Text.RegularExpressions.Regex.Split(strTexte, @"^\s*GO\s*$",
                System.Text.RegularExpressions.RegexOptions.Multiline | System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            using (var moteur = new MoteurSql(Path.GetFullPath(strFichier)))
            {
                foreach (string strLot in lots)
                {
                    if (strLot.Trim().Length == 0) continue;
                    foreach (Resultat res in moteur.Executer(strLot, null))
                    {
                        if (res.MessageErreur != null)
                        {
                            Console.Error.WriteLine("Erreur " + res.NumeroErreur + " : " + res.MessageErreur);
                            return 1;
                        }
                    }
                }
            }
            Console.WriteLine("Script exécuté : " + strScript);
            return 0;
        }

        #endregion
    }
}
