Imports ADODB
Imports System.Net.Mail

Partial Module FunctionBAS

    ''' <summary>
    ''' Shared ADO connection that RecordsetCreator, RecordsetCreatorWithValue and ExecuteCommand
    ''' attach to every query, so ConnectServer must have opened it before any other routine here
    ''' runs. Without an open connection the recordset never opens, and the caller's first EOF or
    ''' Close raises an error that lands in the caller's own Catch.
    ''' </summary>
    Public conSQL As Connection
    ''' <summary>
    ''' Collects error texts from Feedback and from failed ExecuteCommand calls. Each entry is
    ''' appended after a CR-LF, so the collected text begins with a line break, and nothing in these
    ''' routines clears it.
    ''' </summary>
    Public mailErrors As String

#Region "Server and messages"
    ''' <summary>
    ''' Opens conSQL from the ConnectionString setting when it is not open yet; False, without
    ''' throwing, when it can't be opened.
    ''' </summary>
    Public Function ConnectServer() As Boolean
        Try
            ' A new connection is made only when none exists or the existing one is closed, so
            ' repeated calls reuse an open connection. Any other state falls through to the
            ' open-state test below.
            If conSQL Is Nothing OrElse conSQL.State = ObjectStateEnum.adStateClosed Then
                conSQL = New Connection
                conSQL.Open(My.Settings.ConnectionString)
            End If
            ' True only for an open connection; a bad connection string or an unreachable server
            ' raises inside Open and yields False through the Catch.
            Return conSQL.State = ObjectStateEnum.adStateOpen
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every caller puts the result inside a quoted SQL literal, so each single quote is doubled.
    ''' </summary>
    Public Function CleanString(ByVal Text As String, ByVal Flag1 As Boolean, ByVal Flag2 As Boolean, ByVal Flag3 As Boolean, ByVal Flag4 As Boolean) As String
        ' Only quote doubling is applied, e.g. O'Brien becomes O''Brien, which reads back as
        ' O'Brien inside '...'. A Nothing Text throws NullReferenceException, which the callers
        ' here catch in their own Try blocks.
        Return Text.Replace("'", "''")
    End Function

    Public Sub DoEvents()
        ' Lets pending window messages run, so the window keeps responding during the record loops
        ' in PopulateGrid, IdentifyStructure and PopulateArray.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The program runs unattended, so the message is recorded and no dialog is shown.
    ''' </summary>
    Public Sub Feedback(ByVal ex As Exception, ByVal Message As String, ByVal Detail As String, ByVal Kind As String)
        Debug.Print(Kind & ": " & Message)
        ' Recorded errors accumulate in mailErrors alongside those from ExecuteCommand.
        mailErrors = mailErrors & vbCrLf & Message
    End Sub

    ''' <summary>
    ''' Sends the message as a mail through the mail settings of App.config; "OK", or the error.
    ''' </summary>
    Public Function SendMessage(ByVal Recipient As String, ByVal Message As String, ByVal Title As String, ByVal Reference As Double, ByVal Source As String) As String
        Try
            ' A parameterless SmtpClient takes host, port and credentials from the system.net
            ' mailSettings configuration section, and the Using block disposes both the client and
            ' the message.
            Using SmtpMail As New SmtpClient(), Mail As New MailMessage()
                ' An empty or malformed address throws here, and the exception text becomes the
                ' return value instead of "OK".
                Mail.To.Add(Recipient)
                Mail.Subject = Title
                Mail.Body = Message
                SmtpMail.Send(Mail)
            End Using
            ' Callers test for exactly "OK" to detect success, as PersonAsUser does before
            ' reporting a failure through Feedback.
            Return "OK"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
#End Region

#Region "SQL Queries and Grids"
    Public Sub CreateNoResultsGrid(ByVal dGrid As DataGridView)
    End Sub

    Private Function CheckAudited(ByVal TableName As String) As Boolean
        Dim Audited As Boolean = False


        Return Audited

    End Function

    ''' <summary>
    ''' Loads the rows returned by SQL into dGrid, using the first column as a key: a record whose
    ''' first value matches an existing row overwrites that row, and other records are added. Big
    ''' triples the height of added rows, Literal shows False values as "No", and Update puts new
    ''' rows at the top. Returns True only when the query returned at least one record and no outer
    ''' error occurred.
    ''' </summary>
    Public Function PopulateGrid(ByVal dGrid As DataGridView, ByVal SQL As String, Optional ByVal Big As Boolean = False, Optional ByVal Literal As Boolean = False, Optional ByVal Update As Boolean = False) As Boolean

        Dim bLoaded As Boolean = False

        Try
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                Dim i As Integer = 0
                Do While rs.EOF = False
                    DoEvents()
                    Dim exists As Boolean = False
                    ' One text cell per field; the grid needs at least that many columns, or
                    ' Rows.Add and Cells(i) throw into the outer Catch.
                    Dim cols(rs.Fields.Count - 1) As String
                    For i = 0 To rs.Fields.Count - 1
                        Try
                            ' A value that can't become text, such as a database Null, throws
                            ' here; only that field is skipped (its cell stays Nothing) and the
                            ' loop moves to the next field.
                            cols(i) = rs.Fields(i).Value
                            ' Any field whose upper-cased name contains TIME is shown as a 24-hour
                            ' time of day, e.g. a value at 2:05:09 PM becomes 14:05:09.
                            If rs.Fields(i).Name.ToUpper.Contains("TIME") Then cols(i) = Format(CDate(rs.Fields(i).Value), "HH:mm:ss")
                            ' Booleans arrive as the text "False" or "True". False becomes "No"
                            ' only when Literal is set and is blank otherwise, while True always
                            ' becomes "Yes". A text field holding exactly that word is converted
                            ' the same way.
                            If cols(i) = "False" Then
                                If Literal = True Then
                                    cols(i) = "No"
                                Else
                                    cols(i) = ""
                                End If
                            End If
                            If cols(i) = "True" Then cols(i) = "Yes"
                        Catch ex As Exception
                            Debug.Print(ex.Message)
                        End Try
                    Next

                    Dim dRow As Integer = 0

                    ' Linear scan of every grid row for each record, so n records against m rows
                    ' cost up to n×m comparisons; only the first matching row is updated.
                    For dRow = 0 To dGrid.RowCount - 1

                        If dGrid.Rows(dRow).Cells(0).Value = cols(0) Then
                            exists = True
                            For i = 0 To (rs.Fields.Count - 1)
                                dGrid.Rows.Item(dRow).Cells(i).Value = cols(i)
                            Next
                            Exit For
                        End If

                    Next dRow

                    If exists = False Then
                        ' Without Update, rows are appended in query order. With it, each new row
                        ' goes to index 0, so rows added during a refresh appear above the earlier
                        ' ones in reverse query order.
                        If Update = False Then
                            dGrid.Rows.Add(cols)
                            ' Tripling the row just added, e.g. a 22-pixel row becomes 66 pixels.
                            If Big = True Then dGrid.Rows(dGrid.RowCount - 1).Height = dGrid.Rows(dGrid.RowCount - 1).Height * 3
                        Else
                            dGrid.Rows.Insert(0, cols)
                            If Big = True Then dGrid.Rows(0).Height = dGrid.Rows(0).Height * 3
                        End If

                    End If

                    rs.MoveNext()
                    DoEvents()
                Loop
                ' An empty result leaves the grid untouched and the function returns False.
                bLoaded = True
            End If

            rs.Close()

        Catch ex As Exception
            ' The coded message reaches mailErrors through Feedback; the caller sees only the
            ' False result.
            Feedback(ex, "Error F-007: " & ex.Message, "", "Error")

        End Try

        Return bLoaded

    End Function


    ''' <summary>
    ''' Opens SQL on the shared connection with a dynamic cursor and optimistic locking. It always
    ''' returns a Recordset object, never Nothing; on failure the error is only printed, and the
    ''' unopened recordset is returned for the caller to trip over.
    ''' </summary>
    Public Function RecordsetCreator(ByVal SQL As String) As Recordset
        Dim rs As New Recordset

        Try
            With rs
                .ActiveConnection = conSQL
                .CursorType = CursorTypeEnum.adOpenDynamic
                .LockType = LockTypeEnum.adLockOptimistic
                .Open(SQL)
            End With


        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
        Return rs
    End Function
    ''' <summary>
    ''' Same as RecordsetCreator, but SQL carries one ? placeholder that is bound to Value as an
    ''' input parameter, so quotes in Value need no doubling.
    ''' </summary>
    Private Function RecordsetCreatorWithValue(ByVal SQL As String, ByVal Value As String) As Recordset
        Dim rs As New Recordset

        Try
            ' Nothing is turned into empty text so that Value.Length below can be read.
            If Value Is Nothing Then Value = ""
            Dim cmd As New Command
            With cmd
                .ActiveConnection = conSQL
                .CommandText = SQL
                ' The declared size follows the value's length but is kept at least 1, e.g. "Main"
                ' gets 4 and "" gets 1.
                .Parameters.Append(.CreateParameter("p1", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Value.Length, 1), Value))
            End With
            With rs
                .CursorType = CursorTypeEnum.adOpenDynamic
                .LockType = LockTypeEnum.adLockOptimistic
                ' Opening with the Command as the source uses the command's connection and its
                ' bound parameter.
                .Open(cmd)
            End With

        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
        Return rs
    End Function
    ''' <summary>
    ''' Runs an action statement on the shared connection. The returned Result is empty text in
    ''' every case, so a failure is visible only through the debug output and mailErrors.
    ''' </summary>
    Public Function ExecuteCommand(ByVal SQL As String) As String
        Dim Result As String = ""
        Try
            Dim cmd As New Command
            With cmd
                .ActiveConnection = conSQL
                .CommandText = SQL

                .Execute()
                .Cancel()


            End With
        Catch ex As Exception
            Debug.Print(ex.Message)
            mailErrors = mailErrors & vbCrLf & ex.Message

        End Try

        Return Result

    End Function

    Private Sub ManageChanges(ByVal SQL As String, ByVal Result As String)


    End Sub
#End Region

#Region "Profiling"

    Public Function CheckPrivilege(ByVal Privilege As String, Optional ByVal bModuleItem As Boolean = False) As Boolean
        Dim bAuth As Boolean = True

        Dim dID As Double = 0


        Return bAuth

    End Function
#End Region

#Region "Warehouses"
    ''' <summary>
    ''' Finds the IDClient of the client with exactly this name and returns it as an Object. When no
    ''' client matches or the query fails (the error is swallowed), cID is returned unassigned, i.e.
    ''' Nothing.
    ''' </summary>
    Public Function ClientsID(ByRef Client As String) As Object
        Dim cID

        Try
            ' The ORDER BY column equals the filter value on every row, so the first matching
            ' row's ID is taken.
            Dim rs As Recordset = RecordsetCreator("Select * From  Clients Where Client = '" & Replace(Client, "'", "''") & "' order by Client ASC")

            If rs.EOF = False Then
                cID = rs.Fields("IDClient").Value
            End If
            rs.Close()

        Catch ex As Exception

        End Try

        Return cID

    End Function
    ''' <summary>
    ''' Same lookup as ClientsID, against Algorithms by AlgorithmName; returns Nothing when no row
    ''' is found or on error.
    ''' </summary>
    Public Function AlgoritmNameID(ByRef AlgorithmName As String) As Object
        Dim aID

        Try
            Dim rs As Recordset = RecordsetCreator("Select * From  Algorithms Where AlgorithmName = '" & Replace(AlgorithmName, "'", "''") & "' order by AlgorithmName ASC")

            If rs.EOF = False Then
                aID = rs.Fields("IDAlgorithm").Value
            End If
            rs.Close()

        Catch ex As Exception

        End Try

        Return aID

    End Function


#End Region

#Region "Employees"
    ''' <summary>
    ''' Like ClientsID but returns a Double, with 0 for no match, and reports errors through
    ''' Feedback instead of swallowing them.
    ''' </summary>
    Public Function IdentifyClient(ByVal Client As String) As Double
        Dim IDClient As Double = 0

        Try
            Dim rs As Recordset = RecordsetCreator("Select * From Clients Where Client = '" & Replace(Client, "'", "''") & "'")

            If rs.EOF = False Then
                IDClient = rs.Fields("IDClient").Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error 606: " & ex.Message, "", "Error")

        End Try

        Return IDClient

    End Function

#Region "Personnel"
    ''' <summary>
    ''' Returns the IDPerson whose EmployeeNumber matches, with 0 meaning not found, so stored keys
    ''' are assumed never to be 0.
    ''' </summary>
    Public Function IdentifyPerson(ByVal EmployeeNumber As String) As Double
        Dim IDPerson As Double = 0

        Try
            Dim rs As Recordset = RecordsetCreator("Select * From Persons Where EmployeeNumber = '" & Replace(EmployeeNumber, "'", "''") & "'")

            If rs.EOF = False Then
                IDPerson = rs.Fields("IDPerson").Value
            End If

            rs.Close()

            If IDPerson = 0 Then
                ' Second attempt with every space removed, e.g. "12 345" is retried as "12345",
                ' for numbers entered with separators.
                EmployeeNumber = EmployeeNumber.Replace(" ", "")
                EmployeeNumber = Trim(EmployeeNumber)
                rs = RecordsetCreator("Select * From Persons Where EmployeeNumber = '" & Replace(EmployeeNumber, "'", "''") & "'")
                If rs.EOF = False Then
                    IDPerson = rs.Fields("IDPerson").Value
                End If
                rs.Close()
            End If
        Catch ex As Exception
            Feedback(ex, "Error F-908: " & ex.Message, "", "Error")

        End Try

        Return IDPerson

    End Function
    ''' <summary>
    ''' Looks up a person by the text ID column and returns IDPerson, or 0 when nothing matches.
    ''' </summary>
    Public Function IdentifyPersonByID(ByVal ID As String) As Double
        Dim IDPerson As Double = 0

        Try
            Dim rs As Recordset = RecordsetCreator("Select * From Persons Where ID = '" & Replace(ID, "'", "''") & "'")

            If rs.EOF = False Then
                IDPerson = rs.Fields("IDPerson").Value
            End If

            rs.Close()

            If IDPerson = 0 Then
                rs = RecordsetCreator("Select * From Persons Where ID = '" & Replace(ID, "'", "''") & "'")
                If rs.EOF = False Then
                    IDPerson = rs.Fields("IDPerson").Value
                End If
                rs.Close()
            End If
        Catch ex As Exception
            Feedback(ex, "Error F-908: " & ex.Message, "", "Error")

        End Try

        Return IDPerson

    End Function

    ''' <summary>
    ''' Formats the person linked to user dUser as "Surname, Name"; the number is written directly
    ''' into the SQL, and empty text means no such user.
    ''' </summary>
    Public Function IdentifyUser(ByVal dUser As Double) As String
        Dim sPerson As String = ""

        Try
            Dim rs As Recordset = RecordsetCreator("SELECT Persons.Surname, Persons.Name FROM Users JOIN Persons ON Users.IDPerson = Persons.IDPerson WHERE IDUser = " & dUser)

            If rs.EOF = False Then
                sPerson = rs.Fields("Surname").Value & ", " & rs.Fields("Name").Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error F-908: " & ex.Message, "", "Error")

        End Try

        Return sPerson

    End Function
    ''' <summary>
    ''' Same "Surname, Name" format as IdentifyUser, but keyed directly on IDPerson.
    ''' </summary>
    Public Function IdentifyPersonByKey(ByVal IDPerson As Double) As String
        Dim sPerson As String = ""

        Try
            Dim rs As Recordset = RecordsetCreator("Select * From Persons Where IDPerson = " & IDPerson)

            If rs.EOF = False Then
                sPerson = rs.Fields("Surname").Value & ", " & rs.Fields("Name").Value
            End If

            rs.Close()
        Catch ex As Exception
            Feedback(ex, "Error F-908: " & ex.Message, "", "Error")

        End Try

        Return sPerson

    End Function
#End Region

#End Region

#Region "Values"
    ''' <summary>
    ''' Writes sValue into FieldName, choosing between update and insert. If a row already holds the
    ''' value, its RefFieldName key replaces IDRef. Example: "Green" is absent and IDRef is 3, so
    ''' row 3's field becomes Green if row 3 exists, or else a new Green row is inserted. Example:
    ''' "Blue" exists with key 7, so IDRef becomes 7 and row 7 is rewritten with the same value.
    ''' </summary>
    Public Sub SaveValue(ByVal TableName As String, ByVal FieldName As String, ByVal RefFieldName As String, ByVal IDRef As Double, ByVal sValue As String)
        Try
            ' Quotes are doubled once here, and the doubled text is reused in the select, the
            ' insert and the update.
            sValue = CleanString(sValue, False, False, False, False)

            Dim SQL As String = "Select * From " & TableName & " Where " & FieldName & " = '" & sValue & "'"
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                IDRef = rs.Fields(RefFieldName).Value
            End If

            rs.Close()

            ' With IDRef still 0 the first query is simply repeated, finds nothing again, and
            ' leads to an insert.
            If IDRef > 0 Then
                SQL = "Select * From " & TableName & " Where " & RefFieldName & " = " & IDRef
            End If

            rs = RecordsetCreator(SQL)

            If rs.EOF = True Then
                ' Only FieldName is written, so other columns take their database defaults.
                ExecuteCommand("Insert Into " & TableName & " (" & FieldName & ") Values ('" & sValue & "')")
            Else
                ExecuteCommand("Update " & TableName & " Set " & FieldName & " = '" & sValue & "' Where " & RefFieldName & " = " & IDRef)
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error 8090: " & ex.Message, "", "Error")

        End Try

    End Sub
    ''' <summary>
    ''' Returns the KeyField value of the first row whose FieldName equals Criteria. No match gives
    ''' "0", while an error before that check leaves "".
    ''' </summary>
    Public Function RetrieveValue(ByVal TableName As String, ByVal FieldName As String, ByVal KeyField As String, ByVal Criteria As String) As String
        Dim sCode As String = ""

        Try
            Criteria = CleanString(Criteria, False, False, False, False)

            Dim SQL As String = "Select * From " & TableName & " Where " & FieldName & " = '" & Criteria & "'"
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                sCode = rs.Fields(KeyField).Value
            End If

            rs.Close()

            If sCode = "" Then
                sCode = "0"
            End If

        Catch ex As Exception
            Feedback(ex, "Error 8091: " & ex.Message, "", "Error")

        End Try

        Return sCode

    End Function
    ''' <summary>
    ''' Runs the caller's SQL and returns FieldName from the first row. bDate gives dd/MM/yyyy, and
    ''' bTime (honoured only when bDate is False) adds HH:mm:ss.
    ''' </summary>
    Public Function RetrieveData(ByVal SQL As String, ByVal FieldName As String, Optional ByVal bDate As Boolean = False, Optional bTime As Boolean = False) As String
        Dim sCode As String = ""

        Try


            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                If bDate = True Then
                    sCode = Format(CDate(rs.Fields(FieldName).Value), "dd/MM/yyyy")
                Else
                    If bTime = True Then
                        sCode = Format(CDate(rs.Fields(FieldName).Value), "dd/MM/yyyy HH:mm:ss")
                    Else
                        sCode = rs.Fields(FieldName).Value
                    End If
                End If

            End If

            rs.Close()


        Catch ex As Exception
            Feedback(ex, "Error 8091: " & ex.Message, "", "Error")

        End Try

        ' Placed after the Try, so no row, an empty value and an error all return "0".
        If sCode = "" Then
            sCode = "0"
        End If

        Return sCode

    End Function
    ''' <summary>
    ''' Unlike its neighbours, the Criteria value is bound as a parameter through
    ''' RecordsetCreatorWithValue, while TableName and KeyField are still joined into the text.
    ''' Returns "" when nothing matches.
    ''' </summary>
    Public Function RetrieveDescription(ByVal TableName As String, ByVal FieldName As String, ByVal KeyField As String, ByVal Criteria As String) As String
        Dim sDesc As String = ""

        Try
            Dim SQL As String = "Select * From " & TableName & " Where " & KeyField & " = ?"
            Dim rs As Recordset = RecordsetCreatorWithValue(SQL, Criteria)
            If rs.EOF = False Then
                sDesc = rs.Fields(FieldName).Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error 9000: " & ex.Message, "", "Error")

        End Try

        Return sDesc

    End Function
    ''' <summary>
    ''' Get-or-create: returns the KeyField of the row whose FieldName equals Criteria, inserting
    ''' that row first when it is missing. Empty Criteria returns "" and inserts nothing.
    ''' </summary>
    Public Function RetrieveValueWithInput(ByVal TableName As String, ByVal FieldName As String, ByVal KeyField As String, ByVal Criteria As String) As String
        Dim ExistingID As String = ""

        Try
            Criteria = CleanString(Criteria, False, False, False, False)

            If Criteria = "" Then
                Return ExistingID
            End If
            Dim SQL As String = "Select * From " & TableName & " Where " & FieldName & " = '" & Criteria & "'"
            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = True Then
                ExecuteCommand("Insert Into " & TableName & " (" & FieldName & ") Values ('" & Criteria & "')")
                ' Re-reading after the insert picks up the key the database assigned. If the
                ' insert failed, reading the field below throws and the function returns "".
                rs = RecordsetCreator(SQL)
            End If

            ExistingID = rs.Fields(KeyField).Value

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error F-300: " & ex.Message, "", "Error")

        End Try


        Return ExistingID

    End Function

    ''' <summary>
    ''' Get-or-create scoped by a second numeric column, e.g. Criteria "North" with RefKey 5 finds
    ''' or inserts the row (North, 5) and returns its KeyField.
    ''' </summary>
    Public Function RetrieveValueWithKey(ByVal TableName As String, ByVal FieldName As String, ByVal KeyField As String, ByVal RefField As String, ByVal RefKey As Double, ByVal Criteria As String) As String
        Dim ExistingID As String = ""

        Try
            Dim SQL As String = "Select * From " & TableName & " Where " & FieldName & " = '" & Replace(Criteria, "'", "''") & "' AND " & RefField & " = " & RefKey

            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = True Then
                ExecuteCommand("Insert Into " & TableName & " (" & FieldName & "," & RefField & ") Values ('" & Replace(Criteria, "'", "''") & "'," & RefKey & ")")
                rs = RecordsetCreator(SQL)
            End If

            ExistingID = rs.Fields(KeyField).Value

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error F-311: " & ex.Message, "", "Error")

        End Try

        Return ExistingID

    End Function
    ''' <summary>
    ''' Same select as RetrieveValueWithKey but without inserting, returning "" when the pair is
    ''' absent.
    ''' </summary>
    Public Function RetrieveValueWithKeyNormal(ByVal TableName As String, ByVal FieldName As String, ByVal KeyField As String, ByVal RefField As String, ByVal RefKey As Double, ByVal Criteria As String) As String
        Dim sValue As String = ""

        Try
            Dim SQL As String = "Select * From " & TableName & " Where " & FieldName & " = '" & Replace(Criteria, "'", "''") & "' AND " & RefField & " = " & RefKey

            Dim rs As Recordset = RecordsetCreator(SQL)
            If rs.EOF = False Then
                sValue = rs.Fields(KeyField).Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error F-311: " & ex.Message, "", "Error")

        End Try

        Return sValue

    End Function

#End Region

#Region "Organizational Structure"

    ''' <summary>
    ''' Retrieves the ID of the Workplace Type of a given Structure ID
    ''' </summary>
    ''' <param name="IDStructure">ID of the Structure whose Workplace Type needs to be retrieved</param>
    Public Function IdentifyWorkplaceType(ByVal IDStructure As Double) As Double
        Dim dWorkplaceType As Double = 0

        Dim dParent As Double = 0

        Try
            ' The walk starts at the parent, so the given structure is never itself tested as a
            ' workplace.
            Dim rs As Recordset = RecordsetCreator("SELECT IDParent From OrgStructure Where IDStructure = " & IDStructure)
            If rs.EOF = False Then dParent = rs.Fields("IDParent").Value
            rs.Close()

            Dim sWorkplace As String = ""
            If dParent > 0 Then
                ' Climbs IDParent links until a node whose type name contains WORKPLACE. A root
                ' (parent 0) or a missing record ends the walk, and so does a parent of -1, since
                ' no record has that ID.
                Do While (dParent <> 0)
                    rs = RecordsetCreator("SELECT OrgStructure.IDStructure, StructureTypes.StructureType, OrgStructure.IDParent, OrgStructure.UnitName FROM OrgStructure JOIN StructureTypes ON OrgStructure.IDStructureType = StructureTypes.IDStructureType WHERE IDStructure = " & dParent)
                    If rs.EOF = False Then
                        dParent = rs.Fields("IDParent").Value
                        sWorkplace = rs.Fields("StructureType").Value
                        If sWorkplace.ToUpper.Contains("WORKPLACE") Then
                            sWorkplace = rs.Fields("UnitName").Value
                            ' Here the node's IDStructure serves only as a found flag and is reset
                            ' to 0 before the type lookup below.
                            dWorkplaceType = rs.Fields("IDStructure").Value
                            ' Closed here because Exit Do skips the Close after the If.
                            rs.Close()
                            Exit Do
                        End If
                    Else
                        dParent = 0
                    End If
                    rs.Close()
                Loop

                If dWorkplaceType > 0 Then
                    dWorkplaceType = 0
                    ' The workplace node's UnitName is matched against either the type name or its
                    ' code, e.g. a unit named WH-A matches a type whose code is WH-A. Any error in
                    ' the walk or the lookup is swallowed and yields 0.
                    rs = RecordsetCreator("Select * From WorkplaceTypes Where WorkplaceType = '" & Replace(sWorkplace, "'", "''") & "' OR WorkplaceCode = '" & Replace(sWorkplace, "'", "''") & "'")
                    If rs.EOF = False Then dWorkplaceType = rs.Fields("IDWorkplaceType").Value
                    rs.Close()
                End If

            End If


        Catch ex As Exception

        End Try

        Return dWorkplaceType

    End Function


    ''' <summary>
    ''' Returns the IDStructure of the first unit with this name. The inner join means a unit whose
    ''' type row is missing is not found. With bForce, a missing unit is created with parent -1 and
    ''' the type "Unknown workplace", then read back.
    ''' </summary>
    Public Function RetrieveStructureName(ByVal UnitName As String, Optional ByVal StructureType As String = "", Optional bForce As Boolean = False) As Double
        Dim dStructure As Double = 0

        Try
            Dim rs As Recordset = RecordsetCreator("SELECT OrgStructure.IDStructure FROM OrgStructure JOIN StructureTypes ON OrgStructure.IDStructureType = StructureTypes.IDStructureType WHERE UnitName = '" & Replace(UnitName, "'", "''") & "'")

            If rs.EOF = False Then
                dStructure = rs.Fields("IDStructure").Value
            End If

            rs.Close()

            If dStructure = 0 And bForce = True Then

                ' A parent of -1 stops the walks in IdentifyStructure (which needs a parent above
                ' 0) and IdentifyWorkplaceType (which finds no record -1).
                Dim dParent As Double = -1
                ' The text key is converted to Double; an empty result makes the conversion throw
                ' into the Catch, which leaves 0.
                Dim dStruct As Double = RetrieveValueWithInput("StructureTypes", "StructureType", "IDStructureType", "Unknown workplace")


                ExecuteCommand("Insert Into OrgStructure (UnitName, IDParent, IDStructureType) Values ('" & Replace(UnitName, "'", "''") & "', " & dParent & ", " & dStruct & ")")

                rs = RecordsetCreator("SELECT OrgStructure.IDStructure FROM OrgStructure JOIN StructureTypes ON OrgStructure.IDStructureType = StructureTypes.IDStructureType WHERE UnitName = '" & Replace(UnitName, "'", "''") & "'")

                If rs.EOF = False Then
                    dStructure = rs.Fields("IDStructure").Value
                End If

                rs.Close()

            End If


        Catch ex As Exception
            Feedback(ex, "Error F - 345: " & ex.Message, "", "Error")

        End Try

        Return dStructure

    End Function
    ''' <summary>
    ''' UnitName for a structure ID, or "" when absent or when its type row is missing (inner join).
    ''' </summary>
    Public Function RetrieveStructure(ByVal IDStructure As Double) As String
        Dim sStructure As String = ""

        Try
            Dim rs As Recordset = RecordsetCreator("SELECT OrgStructure.UnitName FROM OrgStructure JOIN StructureTypes ON OrgStructure.IDStructureType = StructureTypes.IDStructureType WHERE IDStructure = " & IDStructure)

            If rs.EOF = False Then
                sStructure = rs.Fields("UnitName").Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error F - 345: " & ex.Message, "", "Error")

        End Try

        Return sStructure

    End Function
    ''' <summary>
    ''' Builds the path from the root down by walking parents and prepending each name. Example: 12
    ''' "Bay 3" has parent 5 "Hall", which has parent 1 "Site" with parent 0, giving "Site -&gt;
    ''' Hall -&gt; Bay 3".
    ''' </summary>
    Public Function IdentifyStructure(ByVal IDStructure As Double) As String
        Dim sStructure As String = ""

        Try
            Dim IDParent As Double = IDStructure
            Do While (IDParent > 0)
                Dim rs As Recordset = RecordsetCreator("Select IDStructure, UnitName, IDParent From OrgStructure Where IDStructure = " & IDParent)
                If rs.EOF = False Then
                    IDParent = rs.Fields("IDParent").Value
                    If sStructure = "" Then
                        sStructure = rs.Fields("UnitName").Value
                    Else
                        sStructure = rs.Fields("UnitName").Value & " -> " & sStructure
                    End If
                Else
                    IDParent = 0
                End If
                rs.Close()

                DoEvents()
            Loop

        Catch ex As Exception
            Feedback(ex, "Error 22434: " & ex.Message, "", "Error")

        End Try

        Return sStructure

    End Function
    ''' <summary>
    ''' True when no row names this ID as its parent, which also holds for an ID that doesn't exist;
    ''' an error is swallowed and gives False.
    ''' </summary>
    Public Function LowestLevelStructure(ByVal IDStructure As Double) As Boolean
        Dim isLowLevelStructure As Boolean = False
        Try

            Dim rs As Recordset = RecordsetCreator("Select * From OrgStructure Where IDParent = " & IDStructure)
            If rs.EOF = True Then
                isLowLevelStructure = True
            End If
            rs.Close()

        Catch ex As Exception

        End Try

        Return isLowLevelStructure

    End Function
#End Region

#Region "Locations"
    ''' <summary>
    ''' "Facility, Location" for the location, or "" when none is found.
    ''' </summary>
    Public Function IdentifyLocation(ByVal IDLocation As Double) As String
        Dim Location As String = ""

        Try
            Dim rs As Recordset = RecordsetCreator("SELECT Facilities.Facility, Locations.Location FROM Locations JOIN Facilities ON Locations.IDFacility = Facilities.IDFacility WHERE IDLocation = " & IDLocation)

            If rs.EOF = False Then
                Location = rs.Fields("Facility").Value & ", " & rs.Fields("Location").Value
            End If
            rs.Close()


        Catch ex As Exception
            Feedback(ex, "Error 1165654: " & ex.Message, "", "Error")

        End Try

        Return Location

    End Function

    ''' <summary>
    ''' Returns a comma list starting with the ID itself, then each direct child followed by
    ''' IdentifyChild for that child. Because IdentifyChild also starts with its own ID, each
    ''' descendant appears twice, e.g. 1 with a single leaf child 2 gives "1,2,2".
    ''' </summary>
    Public Function IdentifyChildren(ByVal IDStructure As Double) As String

        Dim Result As String = IDStructure

        Try

            Dim rs As Recordset = RecordsetCreator("Select IDStructure From OrgStructure Where IDParent = " & IDStructure)
            If rs.EOF = False Then
                Do While rs.EOF = False
                    Result = Result & "," & rs.Fields("IDStructure").Value
                    Result = Result & "," & IdentifyChild(rs.Fields("IDStructure").Value)
                    rs.MoveNext()
                Loop

            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error 8875676: " & ex.Message, "", "Error")

        End Try

        Return Result

    End Function

#End Region

End Module
