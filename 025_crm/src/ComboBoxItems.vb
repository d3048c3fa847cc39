''' <summary>
''' Keeps a generic list of ComboBoxItem entries in step with the Items collection of one ComboBox,
''' so each add, clear or removal through these overloads changes both. The constructor empties the
''' box's items, so the list and the box start out matching. Base List methods that are not shadowed
''' here, such as Insert, change only the list. Lookups by Id or by Text scan the box's items, not
''' the list, and return the first match or Nothing. ComboBoxItem pairs an integer Id with display
''' text.
''' </summary>
Public Class ComboBoxItems
    Inherits System.Collections.Generic.List(Of ComboBoxItem)

    ''' <summary>
    ''' The box this list mirrors, set once by the constructor.
    ''' </summary>
    Private mCombobox As ComboBox

    'Disable default constructor.
    Private Sub New()
    End Sub

    Public Sub New(ByVal Combobox As ComboBox)
        mCombobox = Combobox
        mCombobox.Items.Clear()
    End Sub

    Public Property SelectedItem() As ComboBoxItem
        Get
            Return mCombobox.SelectedItem
        End Get
        Set(ByVal value As ComboBoxItem)
            mCombobox.SelectedItem = value
        End Set
    End Property

    Public Overloads Sub Add(ByVal ComboBoxItem As ComboBoxItem)
        MyBase.Add(ComboBoxItem)
        mCombobox.Items.Add(ComboBoxItem)
    End Sub

    Public Overloads Sub Clear()
        MyBase.Clear()
        mCombobox.Items.Clear()
    End Sub

    Public Overloads Sub RemoveAt(ByVal index As Integer)
        ' The same index is used for both collections, so positions in the box and the list must
        ' line up; items added only through Add keep them aligned.
        mCombobox.Items.RemoveAt(index)
        MyBase.RemoveAt(index)
    End Sub

    Public Sub RemoveById(ByVal Id As Integer)
        ' Find returns the box's own instance, which is the same object held in the list, so both
        ' removals match it by reference.
        Dim Item As ComboBoxItem = Find(Id)
        mCombobox.Items.Remove(Item)
        MyBase.Remove(Item)
    End Sub

    Public Function Find(ByVal Id As Integer) As ComboBoxItem
        Dim Result As ComboBoxItem = Nothing
        ' Items are checked in box order, so with duplicate Ids the first one wins.
        For Each obj As ComboBoxItem In mCombobox.Items
            If obj.Id = Id Then
                Result = obj
                Exit For
            End If
        Next
        Return Result
    End Function

    Public Function Find(ByVal Text As String) As ComboBoxItem
        Dim Result As ComboBoxItem = Nothing
        For Each obj As ComboBoxItem In mCombobox.Items
            If obj.Text = Text Then
                Result = obj
                Exit For
            End If
        Next
        Return Result
    End Function

End Class

Public Class ComboBoxItem

    Private mId As Integer
    Private mText As String

    'Disable default constructor.
    Private Sub New()
    End Sub

    Public Sub New(ByVal Id As Integer, ByVal Text As String)
        mId = Id
        mText = Text
    End Sub

    Public Property Id() As Integer
        Get
            Return mId
        End Get
        Set(ByVal value As Integer)
            mId = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
        End Set
    End Property

    ''' <summary>
    ''' The ComboBox shows this text for the item.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mText
    End Function

End Class
