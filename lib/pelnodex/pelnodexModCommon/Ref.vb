' The maker's references to its other programs, which the main program hands to plug-ins at start.
Namespace pelnodexModCommon

    Public Class Ref

        ''' <summary>
        ''' The code-table (kicho) program: Kt(user, ktGroup, "H"|"Y", modal) edits the kt names of a group,
        ''' Dp(user, dpGubun, code, name) the dp rows of a group.
        ''' </summary>
        Public Shared Property PelnodexKicho As Object

    End Class

End Namespace
