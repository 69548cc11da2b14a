''' <summary>
''' Starts the program. A first argument of "jeton" in any case, followed by a numeric argument,
''' silently regenerates that application's token, and no arguments opens the main form; the process
''' then ends.
''' </summary>
Module Demarrage

#Region " Routines "

	''' <summary>
	''' Point d'entrée de l'application
	''' </summary>
	''' <remarks></remarks>
	Sub Main()
		Try
			Dim param() = Environment.GetCommandLineArgs

			If param.Length > 1 Then
				If param(1).ToLower = "jeton" AndAlso param.Length > 2 AndAlso IsNumeric(param(2)) Then
					Creer_Jeton_Master(param(2), True)
				End If
			Else
				Dim frmMain As New Frm_Main
				frmMain.ShowDialog()
			End If

			End
		Catch ex As Exception
			MessageErreur(ex.Message, "Erreur dans la création de votre licence", 0)
		End Try
	End Sub

#End Region
End Module
