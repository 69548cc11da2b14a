/*
 * These xUnit tests call ModuleZip.CompresseEnfichierZip on files in a temporary folder and read
 * the result back with SharpZipLib's ZipFile, checking the entry's name, size, comment and
 * content. The failure cases (both targets locked, missing source, comment too long) expect a
 * false result. They also expect a form titled with the method name, which FermerBoiteMessage
 * catches and closes from a timer while the call is still blocked.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using ICSharpCode.SharpZipLib.Zip;
using Xunit;

namespace ZipFichier.Tests
{
    public class ModuleZipTests
    {
        /// <summary>
        /// xUnit makes a new instance for each test, so each test gets its own random folder under
        /// the temp path and names like out.zip never clash between tests.
        /// </summary>
        private readonly string m_str_Dossier = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName;

        /// <summary>
        /// Builds the path of nom in the test folder. With contenu it writes that text to the file
        /// (an empty string gives an empty file that can be locked); without it the file is not
        /// created, which gives an output path or a missing source.
        /// </summary>
        private string Fichier(string nom, string contenu = null)
        {
            var chemin = Path.Combine(m_str_Dossier, nom);
            if (contenu != null) File.WriteAllText(chemin, contenu);
            return chemin;
        }

        // Ferme la boîte de message dès qu'elle paraît et rend son texte.
        private static string FermerBoiteMessage(Func<bool> action, out bool resultat)
        {
            string texte = null;
            // A WinForms Timer ticks only while a message loop runs on this thread, such as the
            // one a modal form runs while action is blocked in it. Each tick looks at the first
            // form in Application.OpenForms.
            var timer = new Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                var boite = Application.OpenForms.Cast<Form>().FirstOrDefault();
                // No form open yet: wait for the next tick, 200 ms later.
                if (boite == null) return;
                texte = boite.Text;
                // The timer is stopped before the form is closed, so a later tick cannot close
                // another form.
                timer.Stop();
                boite.Close();
            };
            timer.Start();
            resultat = action();
            // If action returns without opening any form, texte stays null and the assertions on
            // the caption fail.
            timer.Dispose();
            return texte;
        }

        [Fact]
        public void Z1_CompresseLeFichierAvecLeCommentaire()
        {
            // "bonjour le monde" is 16 ASCII characters, which is the uncompressed Size checked
            // below.
            var source = Fichier("notes.txt", "bonjour le monde");
            var zip = Fichier("out.zip");

            Assert.True(ModuleZip.CompresseEnfichierZip(source, zip, 9, "mon commentaire"));

            using (var z = new ZipFile(zip))
            {
                // The entry is looked up by the source file's name alone, without its folder.
                var entry = z.GetEntry("notes.txt");
                Assert.Equal(16, entry.Size);
                Assert.Equal("mon commentaire", entry.Comment);
                using (var lecteur = new StreamReader(z.GetInputStream(entry)))
                    Assert.Equal("bonjour le monde", lecteur.ReadToEnd());
            }
        }

        [Fact]
        public void Z1_CibleVerrouillee_EcritDansLeFichierBis()
        {
            var source = Fichier("notes.txt", "abc");
            var zip = Fichier("out.zip", "");
            // FileShare.None stops the call from opening out.zip. The call must still return true
            // and write to out_Bis.zip, the name with _Bis before the extension.
            using (new FileStream(zip, FileMode.Open, FileAccess.ReadWrite, FileShare.None))
            {
                Assert.True(ModuleZip.CompresseEnfichierZip(source, zip, 5, ""));
            }
            using (var z = new ZipFile(Fichier("out_Bis.zip")))
                Assert.NotNull(z.GetEntry("notes.txt"));
        }

        [Fact]
        public void Z1_SecondeErreur_AfficheLeMessageEtRendFaux()
        {
            var source = Fichier("notes.txt", "abc");
            var zip = Fichier("out.zip", "");
            var bis = Fichier("out_Bis.zip", "");
            // Both out.zip and out_Bis.zip are locked, so the second write fails as well.
            using (new FileStream(zip, FileMode.Open, FileAccess.ReadWrite, FileShare.None))
            using (new FileStream(bis, FileMode.Open, FileAccess.ReadWrite, FileShare.None))
            {
                Assert.Equal("CompresseEnfichierZip", FermerBoiteMessage(() => ModuleZip.CompresseEnfichierZip(source, zip, 5, ""), out var resultat));
                Assert.False(resultat);
            }
        }

        [Fact]
        public void Z1_SourceAbsente_AfficheLeMessageEtRendFaux()
        {
            var zip = Fichier("out.zip");
            // absent.txt is never written, so the source file does not exist.
            Assert.Equal("CompresseEnfichierZip", FermerBoiteMessage(() => ModuleZip.CompresseEnfichierZip(Fichier("absent.txt"), zip, 5, ""), out var resultat));
            Assert.False(resultat);
        }

        [Fact]
        public void Z1_EntreeRefusee_AfficheLeMessageEtRendFaux()
        {
            // un commentaire d'entrée de plus de 65 535 caractères est refusé par le format zip
            var source = Fichier("notes.txt", "abc");
            // 70 000 characters is above the limit stated just above, while both files are usable,
            // so the failure comes from the entry itself.
            Assert.Equal("CompresseEnfichierZip", FermerBoiteMessage(() => ModuleZip.CompresseEnfichierZip(source, Fichier("out.zip"), 5, new string('x', 70000)), out var resultat));
            Assert.False(resultat);
        }
    }
}
