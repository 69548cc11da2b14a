using System;
using System.Windows.Forms;

namespace Help_Valnenia.Example
{
	/// <summary>
	/// Exemple : une fenêtre avec un bouton qui ouvre l'aide au sujet donné.
	/// Ligne de commande : Help_Valnenia.Example.exe &lt;fichier d'aide&gt; [numéro du sujet]
	/// </summary>
	static class Programme
	{
		[STAThread]
		static void Main(string[] args)
		{
			string str_Fichier = args.Length > 0 ? args[0] : "";
			int int_Sujet = args.Length > 1 ? int.Parse(args[1]) : (int)Help.TopicValnenia.Introduction;

			Application.EnableVisualStyles();
			Help oAide = new Help(str_Fichier);
			Form frmExemple = new Form { Text = "Aide : " + str_Fichier + " (sujet " + int_Sujet + ")", Width = 360, Height = 120 };
			Button btnAide = new Button { Text = "Afficher l'aide", Dock = DockStyle.Fill };
			btnAide.Click += (s, e) => oAide.Afficher_Aide(btnAide, (Help.TopicValnenia)int_Sujet);
			frmExemple.Controls.Add(btnAide);
			Application.Run(frmExemple);
		}
	}
}
