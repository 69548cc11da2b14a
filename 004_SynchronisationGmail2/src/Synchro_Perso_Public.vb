''' <summary>
''' Déclarations publiques partagées par la synchronisation des contacts.
''' </summary>
Public Module Synchro_Perso_Public

    ''' <summary>
    ''' Adresse postale principale d'un contact (colonne CONTACT.Type_AdressePostale) :
    ''' 0 = bureau (par défaut), 1 = domicile, 2 = autre.
    ''' </summary>
    Public Enum Type_Adresse_Domicile As Short
        Pro = 0
        Perso = 1
        Autre = 2
    End Enum

End Module
