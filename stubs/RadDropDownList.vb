' Stand-in for Telerik's RadDropDownList and the types it reaches, written from this program's
' uses: a WinForms ComboBox with Telerik's style, sizing and suggest members. With an
' AutoCompleteMode other than None its text is editable, and DropDownListElement.AutoCompleteSuggest
' lists the matching items as the user types.
Imports System.ComponentModel

Namespace Telerik.WinControls.UI

    Public Enum RadDropDownStyle
        DropDown
        DropDownList
    End Enum

    Public Enum SizingMode
        None
        RightBottom
        UpDown
        UpDownAndRightBottom
    End Enum

    Public Enum SuggestMode
        StartsWith
        Contains
    End Enum

    Public Class RadDropDownList
        Inherits ComboBox
        Implements ISupportInitialize

        Private _DropDownStyle As RadDropDownStyle = RadDropDownStyle.DropDown
        Private _AutoCompleteMode As AutoCompleteMode = AutoCompleteMode.None

        Public ReadOnly Property DropDownListElement As RadDropDownListElement

        ''' <summary>Kept only: a ComboBox list has no sizing grip.</summary>
        Public Property DropDownSizingMode As SizingMode

        Public Sub New()
            DropDownListElement = New RadDropDownListElement(Me)
        End Sub

        Public Shadows Property DropDownStyle As RadDropDownStyle
            Get
                Return _DropDownStyle
            End Get
            Set(value As RadDropDownStyle)
                _DropDownStyle = value
                AjustarEstilo()
            End Set
        End Property

        ''' <summary>Suggest modes filter through DropDownListElement.AutoCompleteSuggest (created if missing).</summary>
        Public Shadows Property AutoCompleteMode As AutoCompleteMode
            Get
                Return _AutoCompleteMode
            End Get
            Set(value As AutoCompleteMode)
                _AutoCompleteMode = value
                If value <> AutoCompleteMode.None AndAlso DropDownListElement.AutoCompleteSuggest Is Nothing Then
                    DropDownListElement.AutoCompleteSuggest = New AutoCompleteSuggestHelper(DropDownListElement)
                End If
                AjustarEstilo()
            End Set
        End Property

        ''' <summary>The text must stay editable for suggestions, even in DropDownList style.</summary>
        Private Sub AjustarEstilo()
            MyBase.DropDownStyle = If(_DropDownStyle = RadDropDownStyle.DropDownList AndAlso _AutoCompleteMode = AutoCompleteMode.None,
                                      ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
        End Sub

        Public Shadows ReadOnly Property SelectedItem As RadListDataItem
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return New RadListDataItem(MyBase.SelectedItem, GetItemText(MyBase.SelectedItem))
            End Get
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

    Public Class RadDropDownListElement
        Friend ReadOnly Lista As RadDropDownList

        Friend Sub New(lista As RadDropDownList)
            Me.Lista = lista
        End Sub

        Public Property AutoCompleteSuggest As AutoCompleteSuggestHelper
    End Class

    ''' <summary>One item of the list: the bound object and its shown text.</summary>
    Public Class RadListDataItem
        Public ReadOnly Property DataBoundItem As Object
        Public ReadOnly Property Text As String

        Public Sub New(dataBoundItem As Object, text As String)
            Me.DataBoundItem = dataBoundItem
            Me.Text = text
        End Sub
    End Class

End Namespace
