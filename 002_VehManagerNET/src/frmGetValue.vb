Option Strict On
Option Explicit On 

''' <summary>
''' Modal prompt for one text value, returned in sValue. Empty text is refused unless Nullable is
''' True.
''' </summary>
Public Class frmGetValue

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public sValue As String = ""
    Private bNullable As Boolean = False

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' If they didn't enter a value and it isn't nullable, display an error

        If txtValue.Text = "" And Not bNullable Then

            MsgBox("Please enter a value.", MsgBoxStyle.Exclamation)
            ' The button has already set its own result, so resetting it to None keeps the dialog
            ' open for another try.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub

        End If

        ' Set value

        sValue = txtValue.Text
        ' Return Value

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Cleared so a caller reading sValue after Cancel gets an empty string.
        sValue = ""

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

#Region "Properties"

    Public Property Nullable() As Boolean
        Get
            Return bNullable
        End Get
        Set(ByVal Value As Boolean)
            bNullable = Value
        End Set
    End Property

#End Region

End Class
