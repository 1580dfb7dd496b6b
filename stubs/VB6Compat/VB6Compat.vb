' 代替 VB6 兼容库 Microsoft.VisualBasic.Compatibility（本机没有）：Motion2210 用到的控件数组和 Format。
' 控件数组按索引保存控件；ButtonArray 把元素的 Click 以该元素为 sender 转发。
Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support
        '只带一个参数时按 VB6 的 Format：数字转成不带前导空格的文本
        Public Function Format(ByVal Expression As Object) As String
            Return Global.Microsoft.VisualBasic.Strings.Format(Expression)
        End Function
    End Module

    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly controls As New Dictionary(Of Short, T)

        Protected Sub New(ByVal Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Overridable Sub SetIndex(ByVal o As T, ByVal Index As Short)
            controls(Index) = o
        End Sub

        Public Function GetIndex(ByVal o As Object) As Short
            For Each pair As KeyValuePair(Of Short, T) In controls
                If pair.Value Is o Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return controls(Index)
            End Get
        End Property
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray(Of ComboBox)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)

        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Overrides Sub SetIndex(ByVal o As Button, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.Click, AddressOf OnElementClick
        End Sub

        Private Sub OnElementClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

End Namespace
