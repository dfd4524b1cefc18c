''' <summary>
''' The combo box of Con_P's and Con_L's lookup lists. Emptying its text or choosing index -1 clears
''' the selection, also when the list is bound to a table: there a single -1 can leave the bound
''' table's current row selected.
''' </summary>
Public Class ComboLista
    Inherits ComboBox

    Public Overrides Property SelectedIndex As Integer
        Get
            Return MyBase.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            MyBase.SelectedIndex = value
            If value = -1 Then MyBase.SelectedIndex = -1
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            If value = "" Then
                SelectedIndex = -1
            Else
                MyBase.Text = value
            End If
        End Set
    End Property

End Class
