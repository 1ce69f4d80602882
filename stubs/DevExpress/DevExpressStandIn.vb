' Stand-in for the DevExpress controls that the settings dialog uses: DevExpress is a commercial
' suite that no registry here serves. Each class is built on the matching Windows Forms control and
' holds only the members that the program calls.

Namespace DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form
    End Class

    Public Class SimpleButton
        Inherits Button
    End Class

    ''' <summary>Settings shared by the editors' Properties objects, which the designer initializes.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Protected ReadOnly Owner As Control
        ''' <summary>
        ''' Appearance colors and BorderStyle are only stored here, and nothing paints from them. In
        ''' DevExpress, an appearance with UseBackColor set colors the editor, and NoBorder removes
        ''' its border.
        ''' </summary>
        Public ReadOnly Property Appearance As New Utils.AppearanceObject
        Public Property BorderStyle As Controls.BorderStyles
        Public ReadOnly Property Mask As New Mask.MaskProperties

        Public Sub New(ByVal owner As Control)
            Me.Owner = owner
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As New CheckEditProperties(Me)
    End Class

    ''' <summary>The caption is the check box's own text.</summary>
    Public Class CheckEditProperties
        Inherits RepositoryItem

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property Caption As String
            Get
                Return Owner.Text
            End Get
            Set(ByVal value As String)
                Owner.Text = value
            End Set
        End Property
    End Class

    ''' <summary>EditValue and Text are one value; the mask is kept but not enforced.</summary>
    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As New TextEditProperties(Me)

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class

    Public Class TextEditProperties
        Inherits RepositoryItem

        Public Sub New(ByVal owner As TextBox)
            MyBase.New(owner)
        End Sub

        Public Property PasswordChar As Char
            Get
                Return CType(Owner, TextBox).PasswordChar
            End Get
            Set(ByVal value As Char)
                CType(Owner, TextBox).PasswordChar = value
            End Set
        End Property
    End Class

    ''' <summary>A NumericUpDown: a value outside MinValue and MaxValue is brought within them.</summary>
    Public Class SpinEdit
        Inherits NumericUpDown
        Public ReadOnly Property Properties As New SpinEditProperties(Me)

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(ByVal value As Object)
                Me.Value = Math.Min(Maximum, Math.Max(Minimum, Convert.ToDecimal(value)))
            End Set
        End Property
    End Class

    Public Class SpinEditProperties
        Inherits RepositoryItem
        ''' <summary>
        ''' Buttons added here are only kept in the list and never drawn, unlike DevExpress, where
        ''' each EditorButton adds a button to the editor.
        ''' </summary>
        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)

        Public Sub New(ByVal owner As NumericUpDown)
            MyBase.New(owner)
        End Sub

        Public Property MinValue As Decimal
            Get
                Return CType(Owner, NumericUpDown).Minimum
            End Get
            Set(ByVal value As Decimal)
                CType(Owner, NumericUpDown).Minimum = value
            End Set
        End Property

        Public Property MaxValue As Decimal
            Get
                Return CType(Owner, NumericUpDown).Maximum
            End Get
            Set(ByVal value As Decimal)
                CType(Owner, NumericUpDown).Maximum = value
            End Set
        End Property
    End Class

    ''' <summary>A ListBox whose SelectedValue is the selected item, with no data source needed.</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Shadows ReadOnly Property SelectedValue As Object
            Get
                Return SelectedItem
            End Get
        End Property

        Public Function GetItemValue(ByVal index As Integer) As Object
            Return Items(index)
        End Function

        Public Sub SetItemValue(ByVal value As Object, ByVal index As Integer)
            Items(index) = value
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel with one radio button for each item in Properties.Items, stacked from the top.</summary>
    Public Class RadioGroup
        Inherits Panel
        Public ReadOnly Property Properties As New RadioGroupProperties(Me)

        Public Property SelectedIndex As Integer
            Get
                For i As Integer = 0 To Controls.Count - 1
                    If CType(Controls(i), RadioButton).Checked Then Return i
                Next
                Return -1
            End Get
            Set(ByVal value As Integer)
                For i As Integer = 0 To Controls.Count - 1
                    CType(Controls(i), RadioButton).Checked = (i = value)
                Next
            End Set
        End Property

        Friend Sub AddButton(ByVal item As Controls.RadioGroupItem)
            Dim button As New RadioButton
            button.Text = item.Description
            button.SetBounds(0, Controls.Count * 24, Width, 24)
            button.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            Controls.Add(button)
        End Sub
    End Class

    Public Class RadioGroupProperties
        Inherits RepositoryItem

        Public Sub New(ByVal owner As RadioGroup)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Items As New ItemList(Me)

        Public Class ItemList
            Inherits System.Collections.ObjectModel.Collection(Of Controls.RadioGroupItem)
            Private ReadOnly properties As RadioGroupProperties

            Public Sub New(ByVal properties As RadioGroupProperties)
                Me.properties = properties
            End Sub

            Public Sub AddRange(ByVal items As Controls.RadioGroupItem())
                For Each item As Controls.RadioGroupItem In items
                    Add(item)
                Next
            End Sub

            ''' <summary>
            ''' Only insertion is mirrored, and each new button goes below the existing ones
            ''' whatever the index. Removing or clearing items leaves their buttons in place, unlike
            ''' DevExpress, whose radio buttons follow the item collection.
            ''' </summary>
            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Controls.RadioGroupItem)
                MyBase.InsertItem(index, item)
                CType(properties.Owner, RadioGroup).AddButton(item)
            End Sub
        End Class
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Class EditorButton
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String

        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            Me.Description = description
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String
        Public Property MaskType As MaskType
    End Class
End Namespace

Namespace DevExpress.Utils

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraTab

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return CType(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        ''' <summary>
        ''' The page client color is only kept; DevExpress paints the page with it when UseBackColor
        ''' is set.
        ''' </summary>
        Public ReadOnly Property Appearance As New PageAppearance
    End Class

    Public Class PageAppearance
        Public ReadOnly Property PageClient As New Utils.AppearanceObject
    End Class
End Namespace
