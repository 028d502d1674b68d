' Stand-in for the DevExpress XtraEditors button, panel and check box (SimpleButton, PanelControl, CheckEdit) built on the WinForms Button, Panel and CheckBox.
Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>Image settings of a SimpleButton; the image is shown on the button.</summary>
    Public Class SimpleButtonImageOptions
        Private ReadOnly _owner As Button

        Friend Sub New(owner As Button)
            _owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(value As Image)
                _owner.Image = value
                _owner.ImageAlign = ContentAlignment.MiddleLeft
                _owner.TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        Public ReadOnly Property Appearance As Global.DevExpress.Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub New()
            ImageOptions = New SimpleButtonImageOptions(Me)
            Appearance = New Global.DevExpress.Utils.AppearanceObject(Me)
        End Sub
    End Class

    ''' <summary>Panel whose DevExpress border style maps to none or a single line.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private _border As Global.DevExpress.XtraEditors.Controls.BorderStyles

        Public Shadows Property BorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return _border
            End Get
            Set(value As Global.DevExpress.XtraEditors.Controls.BorderStyles)
                _border = value
                MyBase.BorderStyle = If(value = Global.DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, Global.System.Windows.Forms.BorderStyle.None, Global.System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub New()
            BorderStyle = Global.DevExpress.XtraEditors.Controls.BorderStyles.Default
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of a CheckEdit: Caption is the text beside the box.</summary>
    Public Class RepositoryItemCheckEdit
        Implements ISupportInitialize
        Private ReadOnly _owner As CheckBox

        Friend Sub New(owner As CheckBox)
            _owner = owner
        End Sub

        Public Property Caption As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>Check box on a WinForms CheckBox; Properties.Caption is its text.</summary>
    Public Class CheckEdit
        Inherits CheckBox

        Public ReadOnly Property Properties As Global.DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit

        Public Sub New()
            Properties = New Global.DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit(Me)
        End Sub
    End Class

End Namespace
