' Orders ListView rows by the text of one column, as an IComparer. Callers set sColType to a type
' name and sSortDir before a sort runs. Compare picks a parsing rule from sColType and works out a
' raw ascending result. GetReturn reduces that result to its sign and passes it to GetOrder, which
' reverses it unless sSortDir is exactly "ASC".
Option Strict On
Imports System.Convert
Imports System.Collections
Public Class SorterClass
    Implements IComparer
    ''' <summary>
    ''' Zero-based index into each item's SubItems, where index 0 is the item's own text.
    ''' </summary>
    Private _colNum As Integer = 0
    ''' <summary>
    ''' Compared against full type names such as "System.Int32"; any name not listed in Compare,
    ''' including an unset one, falls through to plain string comparison.
    ''' </summary>
    Public sColType As String
    ''' <summary>
    ''' Only the exact value "ASC" sorts ascending; any other value reverses every non-zero result.
    ''' </summary>
    Public sSortDir As String = "ASC"

    Public Sub New(ByVal colNum As Integer)
        _colNum = colNum
    End Sub

    Public Overridable Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim o1 As ListViewItem = CType(x, ListViewItem)
        Dim o2 As ListViewItem = CType(y, ListViewItem)

        Dim nTemp As Integer
        ' With errors resumed, a failed CDate or Decimal conversion skips its compare line and
        ' leaves nTemp at 0, so that pair ranks equal instead of throwing.
        On Error Resume Next
        ' Blanks are checked before the type, so they are never parsed and sort first in ascending
        ' order. Two blanks rank equal.
        If o1.SubItems.Item(_colNum).Text = "" And o2.SubItems.Item(_colNum).Text = "" Then
            Return 0
        ElseIf o1.SubItems.Item(_colNum).Text = "" Then
            Return GetOrder("<")
        ElseIf o2.SubItems.Item(_colNum).Text = "" Then
            Return GetOrder(">")
        ElseIf sColType = "System.String" Then
            ' String.Compare here is culture-aware and case-sensitive, so "abc" and "ABC" do not
            ' rank equal.
            nTemp = String.Compare(o1.SubItems.Item(_colNum).Text.ToString, o2.SubItems.Item(_colNum).Text.ToString)
            Return GetReturn(nTemp)
        ElseIf sColType = "System.DateTime" Then
            nTemp = Date.Compare(CDate(o1.SubItems.Item(_colNum).Text.ToString), CDate(o2.SubItems.Item(_colNum).Text.ToString))
            Return GetReturn(nTemp)
        ElseIf sColType = "System.Decimal" Then
            ' Non-numeric text ranks after numeric text before the direction is applied; two
            ' non-numeric texts rank equal.
            If Not IsNumeric(o1.SubItems.Item(_colNum).Text) And Not IsNumeric(o2.SubItems.Item(_colNum).Text) Then
                nTemp = 0
            ElseIf Not IsNumeric(o1.SubItems.Item(_colNum).Text) Then
                nTemp = 1
            ElseIf Not IsNumeric(o2.SubItems.Item(_colNum).Text) Then
                nTemp = -1
            Else
                ' Example: "5" against "10" gives -1, which stays -1 ascending and becomes 1
                ' descending, whereas a string compare would put "10" first.
                nTemp = Decimal.Compare(Decimal.Parse(o1.SubItems.Item(_colNum).Text), _
                                         Decimal.Parse(o2.SubItems.Item(_colNum).Text))
            End If
            Return GetReturn(nTemp)
        ElseIf sColType = "System.Int16" Or _
               sColType = "System.Int32" Or _
               sColType = "System.Int64" Or _
               sColType = "System.Byte" Or _
               sColType = "System.Single" Then
            If Not IsNumeric(o1.SubItems.Item(_colNum).Text) And Not IsNumeric(o2.SubItems.Item(_colNum).Text) Then
                nTemp = 0
            ElseIf Not IsNumeric(o1.SubItems.Item(_colNum).Text) Then
                nTemp = 1
            ElseIf Not IsNumeric(o2.SubItems.Item(_colNum).Text) Then
                nTemp = -1
            Else
                ' Parsed as Decimal, so fractions and values past the Integer range compare too.
                nTemp = Decimal.Compare(Decimal.Parse(o1.SubItems.Item(_colNum).Text), _
                Decimal.Parse(o2.SubItems.Item(_colNum).Text))
            End If
            Return GetReturn(nTemp)
        ElseIf sColType = "System.Currency" Then
            ' This branch has no IsNumeric check, so text that cannot convert lands in the error
            ' handler with nTemp still 0 and ranks equal.
            nTemp = Decimal.Compare(CType(o1.SubItems.Item(_colNum).Text, System.Decimal), _
                                     CType(o2.SubItems.Item(_colNum).Text, System.Decimal))
            Return GetReturn(nTemp)
        Else
            nTemp = String.Compare(o1.SubItems.Item(_colNum).Text.ToString, o2.SubItems.Item(_colNum).Text.ToString)
            Return GetReturn(nTemp)
        End If

    End Function

    ''' <summary>
    ''' Keeps only the sign of the raw result, so 0 stays 0 in both directions and any other value
    ''' becomes 1 or -1 through GetOrder.
    ''' </summary>
    Private Function GetReturn(ByVal pnTemp As Integer) As Integer
        If pnTemp < 0 Then
            Return GetOrder("<")
        ElseIf pnTemp > 0 Then
            Return GetOrder(">")
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Any pSwitch other than "&gt;" is treated as "&lt;"; the ascending sign is returned for "ASC"
    ''' and its negation otherwise.
    ''' </summary>
    Private Function GetOrder(ByVal pSwitch As String) As Integer
        If pSwitch = ">" Then
            If sSortDir = "ASC" Then
                Return 1
            Else
                Return -1
            End If
        Else
            If sSortDir = "ASC" Then
                Return -1
            Else
                Return 1
            End If
        End If
    End Function

End Class
