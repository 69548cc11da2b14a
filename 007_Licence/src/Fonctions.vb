''' <summary>
''' Regenerates a protection token for one application type, and reports failures in a topmost
''' message box. Creer_Jeton_Master maps the type to a product code and, unless silent, asks for
''' confirmation twice. It then empties and recreates a Master folder under the temp directory and
''' builds a blank 30-day token there through the Protection object. Finally it moves the token
''' beside the executable, deletes the temporary file, and removes the folder if it is empty. Any
''' exception ends in MessageErreur.
''' </summary>
Module Fonctions
	Private Const MSG_TITLE = "FONCTIONS"

#Region "Routines"

#Region "Jeton de Protection"

	''' <summary>
	''' Type_Application can arrive as the numeric command-line string, converted implicitly to the
	''' enum. Silent mode skips the prompts and the success message but still shows error messages.
	''' </summary>
	Sub Creer_Jeton_Master(Type_Application As ECIApp.Declarations.tApplication, Optional blnSilence As Boolean = False)
		Try
			Dim objProt As New ECIControl.Protection
			Dim struResultat = New ECIControl.Protection.sParametres
			Dim struDonnee = New ECIControl.Protection.sParametres

			Dim directoryInfo As System.IO.DirectoryInfo
			Dim fileInfo As System.IO.FileInfo
			Dim str_Code_Produit As String

			'Selon l'application
			Select Case Type_Application
				Case ECIApp.Declarations.tApplication.Multidoc
					str_Code_Produit = "MultiDoc"
				Case ECIApp.Declarations.tApplication.ValneNia
					str_Code_Produit = "ValneNia"
				Case ECIApp.Declarations.tApplication.Verifao
					str_Code_Produit = "MultiDoc"
				Case ECIApp.Declarations.tApplication.Planning_Ressources
					str_Code_Produit = "Planning"
				Case Else
					str_Code_Produit = "MultiDoc"
			End Select

			' Both Yes/No prompts default to No, and answering No to either exits before any file
			' or folder is touched.
			If blnSilence = False Then
				'On est en interractif
				'=====================
				'CONFIRMATION
				'============
				If DevExpress.XtraEditors.XtraMessageBox.Show("Attention !" & vbCrLf & vbCrLf &
															  "Vous êtes sur le point de générer un nouveau jeton de protection." & vbCrLf &
															  "Cela aura pour effet de supprimer votre protection actuelle donc votre licence d'utilisation." & vbCrLf & vbCrLf &
															  "CETTE OPERATION EST IRREVERSIBLE !" & vbCrLf & vbCrLf &
															  "Êtes-vous sûr de vouloir générer un nouveau jeton de protection ?",
															  "Restaurer?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
					'Supprimer dossier Master actuel et son contenu
					If DevExpress.XtraEditors.XtraMessageBox.Show("Veuillez confirmer une nouvelle fois la génération d'un nouveau jeton de protection, ce qui aura pour effet de supprimer votre protection actuelle donc votre licence d'utilisation." & vbCrLf & vbCrLf &
																  "Êtes-vous sûr de vouloir générer un nouveau jeton de protection ?",
																  "CONFIRMATION", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
				Else
					'On refuse de supprimer le jeton de proctection actuel
					Exit Sub
				End If
			End If

			'On recrée le jeton de protection
			'================================
			'Chemin du dossier de l'application (le dossier Master) dans le répertoire temporaire Windows
			directoryInfo = New System.IO.DirectoryInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath, "Master"))
			' The token file name is the product code plus ".ejp". It is built before the folder
			' is deleted and reused after Move to clean up the temporary copy.
			fileInfo = New System.IO.FileInfo(System.IO.Path.Combine(directoryInfo.FullName, str_Code_Produit & ".ejp"))
			If directoryInfo.Exists Then
				'Le dossier existe, on le supprime
				If (directoryInfo.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then directoryInfo.Attributes -= IO.FileAttributes.ReadOnly
				If fileInfo.Exists Then
					If (fileInfo.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then fileInfo.Attributes -= IO.FileAttributes.ReadOnly
					fileInfo.Delete()
				End If
				' The recursive delete clears anything left from an earlier run before the new
				' token is created.
				directoryInfo.Delete(True)
			End If
			'Creation du répertoire s'il n'existe pas
			'----------------------------------------
			directoryInfo.Create()

			'Déterminer le type de jeton à regénérer
			'---------------------------------------
			'Chemin du dossier de l'application (le dossier Master dans le répertoire temporaire Windows)
			struResultat.PathDossierAppli = directoryInfo.FullName
			struResultat.CodeProduit = str_Code_Produit
			' The trial setup gives 30 remaining days, 30 uses, and a limit date 30 days after
			' now, counted in day mode.
			struResultat.NbsJourRestant = 30
			struResultat.NbsUtilisation = 30
			struResultat.DateLimite = DateAdd("d", 30, Now)
			struResultat.ModeFonctionnement = ECIControl.Protection.TypeFonctionnement.NbDeJour
			struResultat.EtatJeton = ECIControl.Protection.TypeEtatJeton.Multi

			' "Planning" has no case of its own, so it takes the Case Else value.
			Select Case LCase(str_Code_Produit)
				Case "multidoc"
					If Type_Application = ECIApp.Declarations.tApplication.Verifao Then
						struResultat.Valeur = 8 ' identidoc
					Else
						struResultat.Valeur = 2111 ' multidoc
					End If
				Case "verifao"
					struResultat.Valeur = 16 ' verifao
				Case "valnenia"
					struResultat.Valeur = 6016
				Case "quantiplan"
					struResultat.Valeur = 8
				Case Else
					struResultat.Valeur = 20415
			End Select

			'Creation du jeton
			'-----------------
			struDonnee = objProt.CreerJetonVierge(struResultat, "ECIBAT", "123")
			' An ErreurNum of 0 means success, both for CreerJetonVierge and for Move.
			If struDonnee.ErreurNum = 0 Then
				'Déplacer le jeton créé dans l'environnement de l'application
				'------------------------------------------------------------
				struDonnee = objProt.Move(fileInfo.FullName, My.Application.Info.DirectoryPath, Not blnSilence)
				If struDonnee.ErreurNum = 0 Then
					If blnSilence = False Then DevExpress.XtraEditors.XtraMessageBox.Show("Jeton de protection re-généré avec succès !")
				ElseIf struDonnee.ErreurNum <> 19 Then
					DevExpress.XtraEditors.XtraMessageBox.Show("Erreur n°" & struDonnee.ErreurNum & " lors du déplacement du jeton ""Master""" & vbCrLf & vbCrLf &
															   struDonnee.ErreurDescription,
															   "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				End If
			Else
				'Message d'erreur
				DevExpress.XtraEditors.XtraMessageBox.Show("Erreur n°" & struDonnee.ErreurNum & " lors de la génération du jeton ""Master""" & vbCrLf & vbCrLf &
														   struDonnee.ErreurDescription,
														   "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			End If

			'Supprimer le jeton créé dans le répertoire temporaire Windows
			'-------------------------------------------------------------
			'Chemin du dossier de l'application (le dossier Master) dans le répertoire temporaire Windows
			directoryInfo = New System.IO.DirectoryInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath, "Master"))
			If directoryInfo.Exists Then
				'Le dossier existe, on le supprime
				If (directoryInfo.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then directoryInfo.Attributes -= IO.FileAttributes.ReadOnly
				If fileInfo.Exists Then
					If (fileInfo.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then fileInfo.Attributes -= IO.FileAttributes.ReadOnly
					fileInfo.Delete()
				End If
				' The folder is removed only when no files remain, and a failure here is swallowed
				' so cleanup never reaches the outer handler.
				If directoryInfo.GetFiles.Length = 0 Then
					Try
						directoryInfo.Delete(True)
					Catch ex As Exception
					End Try
				End If
			End If
		Catch ex As Exception
			' Any exception from the whole sequence is shown with the module title and the label
			' "Creer_Jeton_Vierge".
			MessageErreur(ex.Message, MSG_TITLE, "Creer_Jeton_Vierge")
		End Try
	End Sub

#End Region

#Region "Utilitaires"

	''' <summary>
	''' A hidden topmost form owns the message box so it appears above other windows, and Using
	''' disposes it once the box is closed. The caption reads "window [title]", and the icon
	''' defaults to Error.
	''' </summary>
	Sub MessageErreur(str_Message As String, str_Fenetre As String, str_Titre As String, Optional Type_Icone As System.Windows.Forms.MessageBoxIcon = MessageBoxIcon.Error)
		Using mainForm As New Form
			mainForm.TopMost = True
			DevExpress.XtraEditors.XtraMessageBox.Show(mainForm, "Un problème a été rencontré, en voici un descriptif : " & vbCrLf & vbCrLf & str_Message, str_Fenetre & " [" & str_Titre & "]", MessageBoxButtons.OK, Type_Icone)
		End Using
	End Sub

#End Region

#End Region

End Module
