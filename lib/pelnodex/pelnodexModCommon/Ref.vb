' The maker's references to its other programs, loaded from their DLLs, written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Class Ref

        ''' <summary>The code-table (kicho) program: Kt(user, ktGroup, "H"|"Y", modal) edits the kt names of a group.</summary>
        Public Shared ReadOnly Property PelnodexKicho As Object
            Get
                Return modCommon.DllReflection("pelnodexKicho.dll", "clsKicho")
            End Get
        End Property

    End Class

End Namespace
