' Stand-in for the maker's DevExpressLib helpers (ComboBoxEditL.Extensions, SimpleButtonL), which can't be had here.
' Written from the callers: a ComboBoxEdit is filled with value/text items and read back by value.
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors

Namespace DevExpressLib.ComboBoxEditL

    ''' <summary>A combo item that shows Text and stands for Value.</summary>
    Public Class ValueTextItem
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Text As String

        Public Sub New(value As Object, text As String)
            Me.Value = value
            Me.Text = text
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Module Extensions

        ''' <summary>Adds an item showing text (or the value itself) and standing for value.</summary>
        <Extension()>
        Public Sub AddItem(cmb As ComboBoxEdit, value As Object, Optional text As String = Nothing)
            cmb.Properties.Items.Add(New ValueTextItem(value, If(text, If(value, "").ToString())))
        End Sub

        ''' <summary>The selected item's value; Nothing when nothing is selected.</summary>
        <Extension()>
        Public Function GetValue(cmb As ComboBoxEdit) As Object
            Dim item = cmb.SelectedItem
            If item Is Nothing Then Return Nothing
            If TypeOf item Is ValueTextItem Then Return DirectCast(item, ValueTextItem).Value
            Return item
        End Function

        ''' <summary>Selects the item standing for value; none when no item does.</summary>
        <Extension()>
        Public Sub SetValue(cmb As ComboBoxEdit, value As Object)
            For i = 0 To cmb.Properties.Items.Count - 1
                Dim item = cmb.Properties.Items(i)
                Dim v = If(TypeOf item Is ValueTextItem, DirectCast(item, ValueTextItem).Value, item)
                If Object.Equals(v, value) Then
                    cmb.SelectedIndex = i
                    Return
                End If
            Next
            cmb.SelectedIndex = -1
        End Sub

    End Module

End Namespace

Namespace DevExpressLib.SimpleButtonL

    ' src imports this namespace (frmSpecialList) but calls none of its members.
    Public Module Extensions
    End Module

End Namespace
