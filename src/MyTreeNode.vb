''' <summary>
''' A node of the wizard's cost tree: the default cost (BASE), an area code, or a prefix under
''' an area code, with its cost in cents a minute.
''' </summary>
Public Class MyTreeNode
    Inherits TreeNode

    Public Enum DataType
        BASE
        AREACODE
        PREFIX
    End Enum

    Public data As String
    Public [type] As DataType
    Private m_cost As Double

    Public Sub New(ByVal cost As Double, ByVal data As String, ByVal type As DataType)
        Me.data = data
        Me.type = type
        Me.cost = cost
    End Sub

    ''' <summary>The cost in cents a minute; setting it shows the new cost in the node's text.</summary>
    Public Property cost() As Double
        Get
            Return m_cost
        End Get
        Set(ByVal value As Double)
            m_cost = value
            Text = If(type = DataType.BASE, "Default", data) & ": " & m_cost & " cents"
        End Set
    End Property
End Class
