' Stand-in for the GBasic library's declarations (not the real library): the database driver types.
Namespace GBasic.GDeclaration

    Public Enum EDBDriverType
        EEMPTY = 0
        eSQLServer = 1
        eSQLite = 2
    End Enum

End Namespace
