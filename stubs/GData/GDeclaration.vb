' Stand-in for the GData library's declarations (not the real library): the languages of the back office.
Namespace GData.GDeclaration

    ' The number is the key of the language's name in the GData catalogue (group 67) and the code kept
    ' in the languages-in-use and supported-language rows.
    Public Enum EListLanguage
        ELItalian = 1
        ELFrench = 2
        ELGerman = 3
        ELEnglish = 4
        ELSpanish = 5
        ELDutch = 6
    End Enum

End Namespace
