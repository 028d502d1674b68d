' Pairs one OrderDetail with one SelfMedicineHistory row, both settable and unlinked.
Imports System.ComponentModel.DataAnnotations.Schema

Public Class SMReadModel

    Public Property DD As OrderDetail
    Public Property SMH As pelnodexModels.Cs2002.SelfMedicineHistory

End Class
