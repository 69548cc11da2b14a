''' <summary>
''' Variables globales de l'application Licence
''' </summary>
Module Declaration

#Region "Variables globales"

    ''' <summary>
    ''' Accès au registre, créé par le constructeur de Frm_Main
    ''' </summary>
    Public g_Registre As Registre.Registre

    ''' <summary>
    ''' Lecteur de la protection (jeton logiciel, clés USB et réseau)
    ''' </summary>
    Public g_ECIPROT As New ECIProt.Lecture.LectureProtection

#End Region

End Module
