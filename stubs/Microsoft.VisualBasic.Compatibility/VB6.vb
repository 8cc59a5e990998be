' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility): only the control arrays and GetItemString that the two VB programs call.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _items As New Dictionary(Of Short, T)

        Public Event CheckedChanged As EventHandler

        Protected Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            _items(Index) = o
            If TypeOf o Is RadioButton Then AddHandler DirectCast(CObj(o), RadioButton).CheckedChanged, AddressOf OnCheckedChanged
            If TypeOf o Is CheckBox Then AddHandler DirectCast(CObj(o), CheckBox).CheckedChanged, AddressOf OnCheckedChanged
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In _items
                If pair.Value Is o Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return _items(Index)
            End Get
        End Property

        Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Module Support
        ''' <summary>
        ''' Only a ComboBox overload is provided in this stub, whereas the real VB6 support module
        ''' also offers GetItemString for a ListBox; for a ComboBox, both return the item's display
        ''' text.
        ''' </summary>
        Public Function GetItemString(ByVal LB As ComboBox, ByVal Index As Integer) As String
            Return LB.GetItemText(LB.Items(Index))
        End Function
    End Module

End Namespace
