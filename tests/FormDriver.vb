Imports System.Reflection

' Drives the program's forms from tests: reads their Friend controls, runs their Private
' handlers, and answers the modal boxes they raise (MsgBox, MessageBox, dialogs).
Public Module FormDriver
    Private Const ALLMEMBERS As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase

    Public Answers As New Collections.Generic.Queue(Of DialogResult)
    Public Seen As New Collections.Generic.List(Of String)

    Public Function Ctl(ByVal pObj As Object, ByVal pName As String) As Object
        Dim t As Type = pObj.GetType
        Do While t IsNot Nothing
            Dim p As PropertyInfo = t.GetProperty(pName, ALLMEMBERS Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(pObj, Nothing)
            Dim f As FieldInfo = t.GetField(pName, ALLMEMBERS Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(pObj)
            t = t.BaseType
        Loop
        Throw New MissingMemberException(pObj.GetType.Name, pName)
    End Function

    Public Function Run(ByVal pObj As Object, ByVal pMethod As String, ByVal ParamArray pArgs() As Object) As Object
        Dim t As Type = If(TypeOf pObj Is Type, CType(pObj, Type), pObj.GetType)
        Dim target As Object = If(TypeOf pObj Is Type, Nothing, pObj)
        Do While t IsNot Nothing
            For Each m As MethodInfo In t.GetMethods(ALLMEMBERS Or BindingFlags.DeclaredOnly)
                If String.Compare(m.Name, pMethod, True) = 0 AndAlso m.GetParameters.Length = pArgs.Length Then
                    Try
                        Return m.Invoke(target, pArgs)
                    Catch ex As TargetInvocationException
                        Throw ex.InnerException
                    End Try
                End If
            Next
            t = t.BaseType
        Loop
        Throw New MissingMethodException(pObj.GetType.Name, pMethod)
    End Function

    ' Runs pAction while a timer answers each modal box that opens with the next queued
    ' answer (OK when the queue is empty), and records each box's text in Seen. A box that
    ' pHandle takes (returns True for) is left to it.
    Public Sub Answering(ByVal pAction As Action, ByVal ParamArray pAnswers() As DialogResult)
        AnsweringWith(Function(f) False, pAction, pAnswers)
    End Sub

    Public Sub AnsweringWith(ByVal pHandle As Func(Of Form, Boolean), ByVal pAction As Action, ByVal ParamArray pAnswers() As DialogResult)
        Answers.Clear() : Seen.Clear()
        For Each a As DialogResult In pAnswers : Answers.Enqueue(a) : Next
        Dim tmr As New Timer With {.Interval = 200}
        Dim known As New Collections.Generic.List(Of Form)
        For Each f As Form In Application.OpenForms : known.Add(f) : Next
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In New ArrayList(Application.OpenForms)
                                     If Not known.Contains(f) AndAlso f.Modal AndAlso f.Visible Then
                                         If pHandle(f) Then Continue For
                                         Dim sText As String = f.Text
                                         For Each c As Control In AllControls(f) : sText &= "|" & c.Text : Next
                                         For Each fi As FieldInfo In f.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
                                             If fi.FieldType Is GetType(String) Then sText &= "|" & CStr(fi.GetValue(f))
                                         Next
                                         Seen.Add(sText)
                                         f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            pAction()
        Finally
            tmr.Stop() : tmr.Dispose()
        End Try
    End Sub

    ' Runs pAction, typing pFile into the file dialog it opens and pressing Open or Save, and answering each
    ' other box with the next answer, as Answering does.
    Public Sub ChoosingFile(ByVal pFile As String, ByVal pAction As Action, ByVal ParamArray pAnswers() As DialogResult)
        Dim bTyped As Boolean = False
        AnsweringWith(Function(f)
                          Dim lst As Collections.Generic.List(Of Control) = AllControls(f)
                          Dim btn As Control = lst.Find(Function(c) TypeOf c Is Button AndAlso (c.Text = "Open" OrElse c.Text = "Save"))
                          If btn Is Nothing Then Return False
                          If bTyped Then Return True
                          lst.Find(Function(c) c.GetType Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = pFile
                          ' Pressed after this tick, so that a box it raises (overwrite?) is answered too.
                          f.BeginInvoke(New MethodInvoker(AddressOf CType(btn, Button).PerformClick))
                          bTyped = True
                          Return True
                      End Function, pAction, pAnswers)
    End Sub

    Public Function AllControls(ByVal pParent As Control) As Collections.Generic.List(Of Control)
        Dim lst As New Collections.Generic.List(Of Control)
        For Each c As Control In pParent.Controls
            lst.Add(c) : lst.AddRange(AllControls(c))
        Next
        Return lst
    End Function
End Module
