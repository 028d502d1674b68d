' Stand-in for the DevExpress XtraEditors button, panel, label, check box and progress bar (SimpleButton, PanelControl, LabelControl, CheckEdit, ProgressBarControl) built on their WinForms counterparts.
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
        ''' <summary>
        ''' Only held: the button keeps the WinForms look, unlike DevExpress, which paints a
        ''' SimpleButton with the skin these settings choose.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub New()
            ImageOptions = New SimpleButtonImageOptions(Me)
            Appearance = New Global.DevExpress.Utils.AppearanceObject(Me)
        End Sub
    End Class

    ''' <summary>Settings of a TextEdit (only held).</summary>
    Public Class RepositoryItemTextEdit
        Inherits Global.DevExpress.XtraEditors.Repository.RepositoryItem
    End Class

    ''' <summary>One-line text editor on a TextBox.</summary>
    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As New RepositoryItemTextEdit
    End Class

    ''' <summary>Panel whose DevExpress border style maps to none or a single line.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel

        Private _border As Global.DevExpress.XtraEditors.Controls.BorderStyles
        Public ReadOnly Property Appearance As Global.DevExpress.Utils.AppearanceObject

        Public Shadows Property BorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return _border
            End Get
            Set(value As Global.DevExpress.XtraEditors.Controls.BorderStyles)
                _border = value
                ' Default gives a single-line WinForms border here and only NoBorder removes it,
                ' whereas in DevExpress Default draws whatever border the current skin calls for.
                MyBase.BorderStyle = If(value = Global.DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, Global.System.Windows.Forms.BorderStyle.None, Global.System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub New()
            Appearance = New Global.DevExpress.Utils.AppearanceObject(Me)
            BorderStyle = Global.DevExpress.XtraEditors.Controls.BorderStyles.Default
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Image settings of a LabelControl; the image is drawn at Alignment beside the text.</summary>
    Public Class LabelControlImageOptions
        Private ReadOnly _owner As Label

        Friend Sub New(owner As Label)
            _owner = owner
        End Sub

        Public Property Alignment As ContentAlignment
            Get
                Return _owner.ImageAlign
            End Get
            Set(value As ContentAlignment)
                _owner.ImageAlign = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(value As Image)
                _owner.Image = value
            End Set
        End Property
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property ImageOptions As LabelControlImageOptions

        Public Sub New()
            AutoSize = True
            ImageOptions = New LabelControlImageOptions(Me)
        End Sub
    End Class

    ''' <summary>Settings of a CheckEdit: Caption is the box's text, Appearance.ForeColor its colour while Options.UseForeColor is set.</summary>
    Public Class RepositoryItemCheckEdit
        Inherits Global.DevExpress.XtraEditors.Repository.RepositoryItem
        Private ReadOnly _owner As CheckBox

        Public ReadOnly Property Appearance As Global.DevExpress.Utils.AppearanceObject

        Friend Sub New(owner As CheckBox)
            _owner = owner
            Appearance = New Global.DevExpress.Utils.AppearanceObject(owner)
        End Sub

        Public Property Caption As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As RepositoryItemCheckEdit

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub
    End Class

    ''' <summary>Settings of a ProgressBarControl (only held).</summary>
    Public Class RepositoryItemProgressBar
        Inherits Global.DevExpress.XtraEditors.Repository.RepositoryItem
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar
        ''' <summary>
        ''' Empty here, whereas the DevExpress RepositoryItemProgressBar holds settings such as
        ''' Minimum and Maximum; in this stub those are the inherited ProgressBar properties.
        ''' </summary>
        Public ReadOnly Property Properties As New RepositoryItemProgressBar
    End Class

End Namespace
