' The maker's extensions for DevExpress ComboBoxEdit (items with a value beside their text), written from how calbeLor calls them.
Imports System.Runtime.CompilerServices
Imports pelnodexModCommon

Namespace DevExpressLib.ComboBoxEditL

    Public Module Extensions
        ''' <summary>Adds an item showing text that carries value.</summary>
        <Extension>
        Public Sub AddItem(cmb As DevExpress.XtraEditors.ComboBoxEdit, value As String, text As String)
            CsCombo.ItemsAdd(cmb, text, value)
        End Sub

        ''' <summary>Selects the item that carries value.</summary>
        <Extension>
        Public Sub SetValue(cmb As DevExpress.XtraEditors.ComboBoxEdit, value As String)
            CsCombo.SelectedValue(cmb) = value
        End Sub

        ''' <summary>The value of the selected item ("" when none).</summary>
        <Extension>
        Public Function GetValue(cmb As DevExpress.XtraEditors.ComboBoxEdit) As String
            Return CsCombo.SelectedValue(cmb)
        End Function
    End Module

End Namespace
