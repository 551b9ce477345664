' Wraps one row of the Event table. One constructor inserts a new row and reads back its key, and
' the other loads an existing row by EventID. Each property setter stores the new value in its
' field and writes that one column to the row straight away. Every operation opens its own
' connection from sConnectString and closes it in Finally or in the error path, so no connection
' outlives a call. prv_EventID is set only by the constructors and is the key every UPDATE and
' DELETE uses.
Imports System.Data.OleDb
Public Class clsEvent
    ''' <summary>
    ''' Key of the mirrored row, placed in the WHERE clause of every UPDATE and DELETE below; as a
    ''' Short it holds at most 32767.
    ''' </summary>
    Private prv_EventID As Short
    Private prv_VehID As Short
    Private prv_EventName As String
    Private prv_EventComments As String
    Private prv_EventDate As Date
    Private prv_EventReminder As Boolean
    Private prv_EventRemindTime As Short

    ''' <summary>
    ''' Inserts a new Event row. pVehID, pEventReminder and pEventRemindTime are written into the
    ''' SQL text, while the date, name and comments go through ? placeholders. OleDb binds those by
    ''' position, so the Parameters.Add calls below must keep the placeholder order: date, then
    ''' name, then comments.
    ''' </summary>
    Public Sub New(ByVal pVehID As Short, ByVal pEventName As String, ByVal pEventDate As Date, ByVal pEventComments As String, ByVal pEventReminder As Boolean, Optional ByVal pEventRemindTime As Short = 0)


        Dim objConn As New OleDbConnection(sConnectString)
        Dim objCmd As New OleDbCommand
        Dim sSQL As String
        Dim nRowsAffected As Short

        sSQL = "INSERT INTO Event (vehID, EventDate, EventName, EventComments, EventReminder, EventRemindTime) "
        sSQL = sSQL & "VALUES (" & pVehID & ", "
        sSQL = sSQL & "?, "
        sSQL = sSQL & "?, "
        ' Empty comments are stored as NULL and get no placeholder, which is why the comments
        ' parameter is added under the same test further down; the two tests must stay in step or
        ' the placeholder and parameter counts differ.
        If pEventComments <> "" Then
            sSQL = sSQL & "?, "
        Else
            sSQL = sSQL & "NULL, "
        End If
        ' The Boolean is concatenated as the word True or False, and the Short as its digits. A
        ' call with pEventReminder False and no remind time therefore ends the statement with
        ' False, 0).
        sSQL = sSQL & pEventReminder & ", "
        sSQL = sSQL & pEventRemindTime & ") "

        objConn.Open()
        Try
            objCmd.CommandText = sSQL
            objCmd.CommandType = CommandType.Text
            objCmd.Connection = objConn
            objCmd.Parameters.Add("@EventDate", OleDbType.Date).Value = pEventDate
            objCmd.Parameters.Add("@EventName", OleDbType.VarWChar).Value = pEventName
            If pEventComments <> "" Then
                objCmd.Parameters.Add("@EventComments", OleDbType.VarWChar).Value = pEventComments
            End If
            nRowsAffected = objCmd.ExecuteNonQuery()

            ' The new row's EventID is the key this connection's insert was given, so an older event
            ' with the same name, vehicle and date is not taken for it.
            sSQL = "SELECT @@IDENTITY"
            objCmd.CommandText = sSQL
            objCmd.CommandType = CommandType.Text
            objCmd.Connection = objConn
            ' Cleared so the insert's parameters are not bound to this query.
            objCmd.Parameters.Clear()
            ' CShort throws OverflowException if the new key is above 32767; the row is already
            ' inserted by then, and none of the fields below get set.
            prv_EventID = CShort(objCmd.ExecuteScalar())


            ' The fields are filled only after both queries succeed. An empty pEventComments is
            ' kept as given, which matches what the loading constructor returns for the NULL
            ' stored above.
            prv_VehID = pVehID
            prv_EventName = pEventName
            prv_EventComments = pEventComments
            prv_EventDate = pEventDate
            prv_EventReminder = pEventReminder
            prv_EventRemindTime = pEventRemindTime
        Finally
            objConn.Close()
            objConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the row with the given key. The result of Read is not checked, so if no row has that
    ''' EventID the field reads below throw, and the exception leaves after Finally has closed the
    ''' reader and the connection.
    ''' </summary>
    Public Sub New(ByVal pEventID As Short)
        Dim objConn As New OleDbConnection(sConnectString)
        Dim objCmd As New OleDbCommand
        Dim objDR As OleDbDataReader
        Dim sSQL As String


        objConn.Open()
        Try
            sSQL = "SELECT * FROM Event"
            sSQL = sSQL & " WHERE EventID = " & pEventID
            objCmd.CommandText = sSQL
            objCmd.CommandType = CommandType.Text
            objCmd.Connection = objConn

            objDR = objCmd.ExecuteReader()

            objDR.Read()


            prv_EventID = pEventID
            ' VehID, EventComments and EventDate pass through ToString first: a NULL comment
            ' becomes an empty string, and the date becomes text that CDate parses back under the
            ' current culture. EventReminder and EventRemindTime are converted directly, so a NULL
            ' in either throws.
            prv_VehID = CShort(objDR("VehID").ToString())
            prv_EventName = objDR("EventName").ToString()
            prv_EventComments = objDR("EventComments").ToString()
            prv_EventDate = CDate(objDR("EventDate").ToString())
            prv_EventReminder = CBool(objDR("EventReminder"))
            prv_EventRemindTime = CShort(objDR("EventRemindTime"))


        Finally
            ' objDR is still Nothing when ExecuteReader throws, so the reader is closed only if it
            ' was opened.
            If Not objDR Is Nothing Then objDR.Close()
            objConn.Close()
            objConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes this object's row and reports the outcome instead of throwing: any error jumps to
    ''' ErrHand, which disposes the connection and returns False. The affected-row count is not
    ''' checked, so True also comes back when no row had this EventID, and the fields keep their
    ''' values.
    ''' </summary>
    Public Function Delete() As Boolean
        On Error GoTo ErrHand

        Dim objConn As New OleDbConnection(sConnectString)
        Dim objCmd As New OleDbCommand
        Dim sSQL As String
        Dim nRowsAffected As Short


        objConn.Open()

        sSQL = "DELETE FROM Event WHERE EventID = " & prv_EventID
        objCmd.CommandText = sSQL
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn

        nRowsAffected = objCmd.ExecuteNonQuery()

        objConn.Close()
        objConn.Dispose()
        ' Returning here keeps the success path from falling into ErrHand.
        Return True
ErrHand:
        objConn.Dispose()
        Return False
    End Function

    Public Property EventName() As String
        Get
            EventName = prv_EventName
        End Get
        Set(ByVal Value As String)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Event"
                sSQL = sSQL & " SET EventName = ?"
                sSQL = sSQL & " WHERE EventID = " & prv_EventID

                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                ' The name is bound as the single ? parameter while the key goes into the text, so
                ' quotes in Value need no escaping.
                objCmd.Parameters.Add("@EventName", OleDbType.VarWChar).Value = Value

                prv_EventName = Value

                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    Public Property EventComments() As String
        Get
            EventComments = prv_EventComments
        End Get
        Set(ByVal Value As String)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Event"
                sSQL = sSQL & " SET EventComments = ?"
                sSQL = sSQL & " WHERE EventID = " & prv_EventID

                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@EventComments", OleDbType.VarWChar).Value = Value

                prv_EventComments = Value

                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The property is a String although the field is a Date. The getter turns the date into text
    ''' under the current culture. The setter parses Value with CDate, which throws for unparsable
    ''' text before the field or the row is touched.
    ''' </summary>
    Public Property EventDate() As String
        Get
            EventDate = prv_EventDate
        End Get
        Set(ByVal Value As String)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Event"
                sSQL = sSQL & " SET EventDate = ?"
                sSQL = sSQL & " WHERE EventID = " & prv_EventID

                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@EventDate", OleDbType.Date).Value = CDate(Value)

                prv_EventDate = CDate(Value)

                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The property is a String over a Short field. CShort(Value) throws for non-numeric text or
    ''' for values outside -32768 to 32767, and it runs while the parameter is added, so in that
    ''' case the field and the row stay unchanged.
    ''' </summary>
    Public Property VehID() As String
        Get
            VehID = prv_VehID
        End Get
        Set(ByVal Value As String)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Event"
                sSQL = sSQL & " SET VehID = ?"
                sSQL = sSQL & " WHERE EventID = " & prv_EventID

                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@VehID", OleDbType.SmallInt).Value = CShort(Value)

                prv_VehID = CShort(Value)

                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    Public Property EventReminder() As Boolean
        Get
            EventReminder = prv_EventReminder
        End Get
        Set(ByVal Value As Boolean)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Event"
                ' No parameter is used here: the Boolean goes into the SQL as the word True or
                ' False.
                sSQL = sSQL & " SET EventReminder = " & Value
                sSQL = sSQL & " WHERE EventID = " & prv_EventID

                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn

                prv_EventReminder = Value

                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    Public Property EventRemindTime() As Short
        Get
            EventRemindTime = prv_EventRemindTime
        End Get
        Set(ByVal Value As Short)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Event"
                ' As with EventReminder, the value is concatenated into the text rather than bound
                ' as a parameter.
                sSQL = sSQL & " SET EventRemindTime = " & Value
                sSQL = sSQL & " WHERE EventID = " & prv_EventID

                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn

                prv_EventRemindTime = Value

                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    Public ReadOnly Property EventID() As Short
        Get
            EventID = prv_EventID
        End Get
    End Property

End Class
