Option Strict Off
Option Explicit On
''' <summary>
''' Holds a set of unique Integers in insertion order, in an array that grows as values are added.
''' </summary>
Public Class clsBag

    Private arrArray() As Integer
    Private nCount As Short
    Private currentIndex As Short

    Sub New()
        nCount = 0 'initialize collection
        currentIndex = 0 'initialize array pointers
    End Sub

    Public Sub Add(ByVal pValue As Integer)

        'See if item already exists
        If Exists(pValue) = True Then Exit Sub

        ' The upper bound becomes nCount + 1, so one spare slot stays past the last value; with
        ' two values held, the third Add makes indices 0 to 3.
        ReDim Preserve arrArray(nCount + 1)
        arrArray(nCount) = pValue 'add item
        nCount = nCount + 1 'reassign counter
    End Sub

    'Removes the value
    Public Sub Remove(ByVal pValue As Integer)

        Dim nIndexOfRmvDivision As Short, i, j As Short
        Dim tmpArray() As Integer

        If Exists(pValue) <> True Then Exit Sub 'nothing to remove

        ' Sized to Count slots while only Count - 1 get filled; the ReDim at the end keeps the
        ' same one-spare-slot shape that Add uses.
        ReDim tmpArray(Count - 1)
        nIndexOfRmvDivision = ExistsAt(pValue)
        j = 0
        ' The two loops copy everything before and after the removed position, so the remaining
        ' values keep their order.
        For i = 0 To nIndexOfRmvDivision - 1
            tmpArray(j) = arrArray(i)
            j = j + 1
        Next i
        For i = nIndexOfRmvDivision + 1 To Count - 1
            tmpArray(j) = arrArray(i)
            j = j + 1
        Next i

        nCount = nCount - 1

        arrArray = tmpArray
        ReDim Preserve arrArray(nCount)
    End Sub

    Public Function Exists(ByVal pValue As Integer) As Boolean
        Dim idx As Short

        For idx = 0 To nCount - 1
            If arrArray(idx) = pValue Then
                Exists = True
                Exit Function
            End If
        Next idx

        Exists = False
    End Function

    'Finds the position at which value was found, or returns Count if it doesnt exist
    Public Function ExistsAt(ByVal pValue As Integer) As Short
        Dim idx As Short

        For idx = 0 To nCount - 1
            If arrArray(idx) = pValue Then
                ExistsAt = idx
                Exit Function
            End If
        Next idx

        ' After a full loop idx equals nCount, which is how a missing value returns Count,
        ' including 0 on an empty set.
        ExistsAt = idx

    End Function

    'Returns the next value
    Public Function NextValue() As Integer
        ' Walks values in insertion order from the start set by New or Clear; each call moves one
        ' position on.
        currentIndex = currentIndex + 1
        NextValue = arrArray(currentIndex - 1)
    End Function


    'Erases any contents
    Public Sub Clear()
        If Not arrArray Is Nothing Then Array.Clear(arrArray, 0, nCount) 'have to clear value, otherwise, since erasing means nothing is in range, a reader couldnt read it
        nCount = 0
        currentIndex = 0
    End Sub

    Public ReadOnly Property Count() As Short
        Get
            Count = nCount
        End Get
    End Property
End Class
