/*
 * These tests call Help.Afficher_Aide with XtraMessageBox.Gestionnaire set to a handler that
 * records each box's arguments and answers OK, so no window waits for a click. An existing help
 * file must show no box. A missing or empty path must show exactly one box with the error text,
 * caption, Hand icon, OK button and an owner.
 */
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Xunit;

namespace Help_Valnenia.Tests
{
	public class HelpTests
	{
		/// <summary>Appelle Afficher_Aide et rend les boîtes de message qu'il a montrées.</summary>
		private static List<XtraMessageBoxArgs> Afficher(string str_Chemin)
		{
			List<XtraMessageBoxArgs> lstBoites = new List<XtraMessageBoxArgs>();
			// Reset in finally, so a failing call does not leave the recording handler for later
			// tests.
			XtraMessageBox.Gestionnaire = a => { lstBoites.Add(a); return DialogResult.OK; };
			try
			{
				using (Button btn = new Button())
					new Help(str_Chemin).Afficher_Aide(btn, Help.TopicValnenia.Espace_Travail_Compte_Utilisateur);
			}
			finally
			{
				XtraMessageBox.Gestionnaire = null;
			}
			return lstBoites;
		}

		[Fact]
		public void H1_FichierExistant_SansBoiteErreur()
		{
			// GetTempFileName creates an empty file, so the path exists.
			string str_Fichier = Path.GetTempFileName();
			try
			{
				Assert.Empty(Afficher(str_Fichier));
			}
			finally
			{
				File.Delete(str_Fichier);
			}
		}

		[Theory]
		[InlineData("aide_absente.chm")]
		[InlineData("")]
		public void H1_FichierAbsentOuVide_BoiteErreur(string str_Chemin)
		{
			// The empty case is passed as "" unchanged, not joined to the temp path.
			XtraMessageBoxArgs boite = Assert.Single(Afficher(str_Chemin == "" ? "" : Path.Combine(Path.GetTempPath(), str_Chemin)));
			Assert.Equal("Un problème a été rencontré, en voici un descriptif : \r\n\r\nLe fichier d'Aide est introuvable sur votre ordinateur.", boite.Text);
			Assert.Equal("Aide [Opération impossible]", boite.Caption);
			Assert.Equal(MessageBoxIcon.Hand, boite.Icon);
			Assert.Equal(MessageBoxButtons.OK, boite.Buttons);
			Assert.NotNull(boite.Owner);
		}
	}
}
