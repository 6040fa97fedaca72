' Defines the password group categories as Byte enum values numbered from zero.
Namespace pwd
Public Class pwdManagerGlobal
    Public Enum pwdGroupsEnum As Byte
        generic
        Websites
        Email
        creditcard
        bank
        computer
        other
    End Enum

End Class
End Namespace
