/*
 * Reads a sample IndexBTP document through XmlSerializer into cls_XML_BTP, checks the indexes,
 * titles, dates and decimal values, then serializes it and reads the text again to check the round
 * trip. The test runs under fr-FR, where the decimal separator is a comma, so it shows that values
 * are read and written with a dot whatever the thread's culture. The previous culture is restored
 * in finally.
 */
using System;
using System.Globalization;
using System.IO;
using System.Threading;
using System.Xml.Serialization;
using Xunit;

namespace IndexBTP.Tests
{
    public class cls_XML_BTPTests
    {
        /// <summary>
        /// An Index element holds an inner Index element for the code (BT01, TP01). Each valeur
        /// carries its date as an attribute and its amount as text.
        /// </summary>
        private const string Fichier =
            "<?xml version=\"1.0\"?><IndexBTP><indexes>" +
            "<Index><Groupe>BT</Groupe><Index>BT01</Index><Intitule>Tous corps d'état</Intitule>" +
            "<Valeurs><valeur date=\"2024-01-15T10:30:00\">118.4</valeur><valeur date=\"2024-02-15T00:00:00\">119.25</valeur></Valeurs></Index>" +
            "<Index><Groupe>TP</Groupe><Index>TP01</Index><Intitule>Index général</Intitule>" +
            "<Valeurs><valeur date=\"2024-01-15T00:00:00\">130.7</valeur></Valeurs></Index>" +
            "</indexes></IndexBTP>";

        private static cls_XML_BTP Lire(string xml) =>
            (cls_XML_BTP)new XmlSerializer(typeof(cls_XML_BTP)).Deserialize(new StringReader(xml));

        [Fact]
        public void I1_LitEtReecritLeFichier()
        {
            var ancienne = Thread.CurrentThread.CurrentCulture;
            Thread.CurrentThread.CurrentCulture = new CultureInfo("fr-FR");
            try
            {
                var btp = Lire(Fichier);
                Assert.Equal(2, btp.indexes.Count);
                Assert.Equal("BT01", btp.indexes[0].str_Index);
                Assert.Equal("Tous corps d'état", btp.indexes[0].str_Intitule);
                // The 10:30 time part of the date attribute must survive, not only the day.
                Assert.Equal(new DateTime(2024, 1, 15, 10, 30, 0), btp.indexes[0].Valeurs[0].Date);
                Assert.Equal(119.25m, btp.indexes[0].Valeurs[1].Value);

                var ecrit = new StringWriter();
                new XmlSerializer(typeof(cls_XML_BTP)).Serialize(ecrit, btp);
                // The written text must use a dot, not the fr-FR form 119,25.
                Assert.Contains(">119.25</valeur>", ecrit.ToString());
                var relu = Lire(ecrit.ToString());
                Assert.Equal("TP", relu.indexes[1].str_Groupe);
                Assert.Equal(130.7m, relu.indexes[1].Valeurs[0].Value);
                // After rewriting and reading again, the date still has its 10:30 time.
                Assert.Equal(new DateTime(2024, 1, 15, 10, 30, 0), relu.indexes[0].Valeurs[0].Date);
            }
            finally
            {
                Thread.CurrentThread.CurrentCulture = ancienne;
            }
        }
    }
}
