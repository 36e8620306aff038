Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.IO
Imports ADODB
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions
Imports System.Math
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.HttpUtility

Partial Module FunctionBAS

    '*** TASK FUNCTIONS ***

    Function IdentifyChild(IDStructure As Double) As String

        ' The list starts with this ID as text, e.g. 2 gives "2"; a leaf returns just that.
        Dim sc As String = IDStructure

        Try

            Dim rs As Recordset


            rs = RecordsetCreator("Select IDStructure From OrgStructure Where IDParent = " & IDStructure)


            If Not rs.EOF Then
                While Not rs.EOF
                    sc = sc & "," & rs("IDStructure").Value
                    ' Depth-first recursion: each child adds its own ID and then its subtree, e.g.
                    ' 2 with one leaf child 4 gives "2,4,4".
                    sc = sc & "," & IdentifyChild(rs("IDStructure").Value)
                    rs.MoveNext()
                End While
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error 8875676: " & ex.Message, "", "Error")
        End Try

        Return sc

    End Function

    ''' <summary>
    ''' The IDRating row for a severity/likelihood pair in RiskRatings, with 0 when the pair is
    ''' missing or on error.
    ''' </summary>
    Function RiskRating(IDSeverity As Double, IDLikelihood As Double) As Double
        Dim rating As Double = 0
        Try
            Dim rs As Recordset
            rs = RecordsetCreator("Select IDRating From RiskRatings Where IDSeverity = " & IDSeverity & " AND IDLikelihood = " & IDLikelihood)

            If Not rs.EOF Then
                rating = rs("IDRating").Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error 457867: " & ex.Message, "", "Error")
        End Try
        Return rating

    End Function
    ''' <summary>
    ''' Same row as RiskRating, but returns its Rating column instead of the key.
    ''' </summary>
    Function RiskValue(IDSeverity As Double, IDLikelihood As Double) As Double
        Dim rating As Double = 0
        Try
            Dim rs As Recordset
            rs = RecordsetCreator("Select Rating From RiskRatings Where IDSeverity = " & IDSeverity & " AND IDLikelihood = " & IDLikelihood)

            If Not rs.EOF Then
                rating = rs("Rating").Value
            End If

            rs.Close()


        Catch ex As Exception
            Feedback(ex, "Error 457868: " & ex.Message, "", "Error")
        End Try
        Return rating

    End Function

    Function CompareStrings(str1 As String, str2 As String) As Double
        'Remove punctuation before calling this function

        Dim res As Double
        ' The divisor is the longer length, so extra characters in either string lower the score.
        ' Two empty strings give 0/0, which is NaN.
        Dim l As Integer = If(str1.Length > str2.Length, str1.Length, str2.Length)
        Dim count As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0

        ' Each str1 character is looked for by scanning forward within the current word of str2,
        ' with count rising on a match. Example: "abc" against "abd" matches a and b, fails on c,
        ' and gives 2/3, rounded to 0.67.
        For i = 0 To str1.Length - 1
            If str1(i) = " " Then
                ' A space in str1 counts as a match and moves j to just after the next space in
                ' str2, keeping words aligned.
                i += 1
                j = str2.IndexOf(" "c, j) + 1
                count += 1
                If i = str1.Length Then Exit For
            End If
            While (j < str2.Length AndAlso str2(j) <> " "c)
                If (str1(i) = str2(j)) Then
                    count += 1
                    j += 1
                    Exit While
                End If
                j += 1
            End While

            ' Steps j back when it has reached the end of the string or a space, so the next
            ' character is still compared inside the same str2 word.
            If (j >= str2.Length OrElse str2(j) = " "c) Then
                j -= 1
            End If

        Next
        res = Math.Round(count / l, 2)
        Return res

    End Function

    ''' <summary>
    ''' Returns any column named by FieldName from the joined user and person row; "" when absent or
    ''' on a swallowed error.
    ''' </summary>
    Function RetrieveUserDetail(IDUser As Double, FieldName As String) As String

        Dim c As String = ""

        Try

            Dim rs As Recordset

            rs = RecordsetCreator("SELECT * FROM Users JOIN Persons ON Users.IDPerson = Persons.IDPerson WHERE IDUser = " & IDUser)

            If Not rs.EOF Then
                c = rs(FieldName).Value
            End If

            rs.Close()

        Catch ex As Exception

        End Try

        Return c

    End Function

    Function RetrieveUserID(Username As String) As Double

    End Function

    Sub ManageMembers(IDStructure As Double, IDMember As Double)

        Try

            Dim rs As Recordset


            Try
                rs = RecordsetCreator("Select * From StructureMembers Where IDStructure = " & IDStructure & " AND IDMember = " & IDStructure)

                If rs.EOF Then
                    ExecuteCommand("Insert Into StructureMembers (IDStructure, IDMember) Values (" & IDStructure & "," & IDStructure & ")")
                End If

                rs.Close()

            Catch ex As Exception

            End Try


            ' Records every descendant of IDMember as a member of IDStructure by recursing through
            ' OrgStructure children. Example: with the chain 1 → 2 → 3, ManageMembers(1, 1) adds
            ' (1, 2) and (1, 3).
            rs = RecordsetCreator("Select * From OrgStructure Where IDParent = " & IDMember)

            If Not rs.EOF Then
                While Not rs.EOF

                    Dim _IDMember As Double = rs("IDStructure").Value
                    Dim rs2 As Recordset

                    rs2 = RecordsetCreator("Select * From StructureMembers Where IDStructure = " & IDStructure & " AND IDMember = " & _IDMember)

                    ' Inserted only when absent, so repeated runs add no duplicate pairs.
                    If rs2.EOF Then
                        ExecuteCommand("Insert Into StructureMembers (IDStructure, IDMember) Values (" & IDStructure & "," & _IDMember & ")")
                    End If

                    rs2.Close()


                    ' Recursion keeps the same IDStructure, so members at every depth attach to
                    ' the starting structure.
                    ManageMembers(IDStructure, _IDMember)


                    rs.MoveNext()
                End While
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error: " & ex.Message, "", "Error")
        End Try


    End Sub

    '*** REPORTS ***

    Function Translate(Raw As String, TranslationType As String) As String
        Dim res As String = ""
        Try
            Dim rs As Recordset

            ' Raw is assigned before the query, so a missing translation or an error returns the
            ' input unchanged.
            res = Raw


            rs = RecordsetCreator("Select * From Translations Where TranslationType = '" & Replace(TranslationType, "'", "''") & "' AND Basic = '" & Replace(Raw, "'", "''") & "'")

            If Not rs.EOF Then
                res = rs("Translated").Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error M-009: " & ex.Message, "", "Error")
        End Try

        Return res
    End Function

    Function TranslateReverse(Raw As String, TranslationType As String) As String
        Dim res As String = ""
        Try
            Dim rs As Recordset

            res = Raw


            ' Reverse of Translate: matches the translated text and returns its Basic value within
            ' the same TranslationType.
            rs = RecordsetCreator("Select * From Translations Where TranslationType = '" & Replace(TranslationType, "'", "''") & "' AND Translated = '" & Replace(Raw, "'", "''") & "'")

            If Not rs.EOF Then
                res = rs("Basic").Value
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error M-009: " & ex.Message, "", "Error")
        End Try

        Return res
    End Function

    '*** ORGANIGRAM ***

    Sub ManageOrgMembership(IDOrganigram As Double)


        Try

            Dim rs As Recordset
            Dim Parent As Double = 0

            rs = RecordsetCreator("Select * From Organigram Where IDOrganigram = " & IDOrganigram)

            If Not rs.EOF Then
                Parent = rs("IDParent").Value
            End If

            rs.Close()

            ' Keeps the starting node, because IDOrganigram is reused below for each ancestor.
            Dim _IDOrganigram As Double = IDOrganigram

            rs = RecordsetCreator("Select * From OrgMembers Where IDOrganigram = " & _IDOrganigram & " AND IDMember = " & _IDOrganigram)

            If rs.EOF Then
                ExecuteCommand("Insert Into OrgMembers (IDOrganigram, IDMember) Values (" & _IDOrganigram & ", " & _IDOrganigram & ")")
            End If

            rs.Close()

            ' A parent seen before (a missing parent record or a cycle) ends the walk.
            Dim Visited As New List(Of Double)
            ' Adds (ancestor, start) for every ancestor. Example: 10 → 4 → 1 → 0 yields the rows
            ' (10,10), (4,10) and (1,10), each inserted only if missing.
            While Parent > 0 AndAlso Not Visited.Contains(Parent)
                Visited.Add(Parent)

                rs = RecordsetCreator("Select * From Organigram Where IDOrganigram = " & Parent)

                If Not rs.EOF Then
                    IDOrganigram = rs("IDOrganigram").Value
                    Parent = rs("IDParent").Value
                End If

                rs.Close()

                rs = RecordsetCreator("Select * From OrgMembers Where IDOrganigram = " & IDOrganigram & " AND IDMember = " & _IDOrganigram)

                If rs.EOF Then
                    ExecuteCommand("Insert Into OrgMembers (IDOrganigram, IDMember) Values (" & IDOrganigram & ", " & _IDOrganigram & ")")
                End If

                rs.Close()

            End While

        Catch ex As Exception
            Feedback(ex, "Error ORG-600: " & ex.Message, "", "Error")
        End Try


    End Sub

    '*** PROFILE MGT ***

    Sub SaveProfile(Profile As String, Duration As Integer)

    End Sub

    '*** PERSON TO USER ***

    Function PersonByEmployeeNumber(EmployeeNumber As String) As Double

        ' Exact EmployeeNumber match only, without IdentifyPerson's space-stripped retry; errors
        ' are swallowed and give 0.
        Dim res As Double = 0

        Try
            Dim rs As Recordset
            rs = RecordsetCreator("Select IDPerson From Persons Where EmployeeNumber = '" & Replace(EmployeeNumber, "'", "''") & "'")

            If Not rs.EOF Then
                res = rs("IDPerson").Value
            End If

            rs.Close()

        Catch ex As Exception

        End Try

        Return res
    End Function

    Function PersonByIDNumber(ID As String) As Double

        Dim res As Double = 0

        Try
            Dim rs As Recordset
            ' Exact match on the text ID column; 0 when absent or on error.
            rs = RecordsetCreator("Select IDPerson From Persons Where ID = '" & Replace(ID, "'", "''") & "'")

            If Not rs.EOF Then
                res = rs("IDPerson").Value
            End If

            rs.Close()

        Catch ex As Exception

        End Try

        Return res
    End Function

    Sub PopulateArray(Target As AutoCompleteStringCollection, SQL As String, Fieldname As String)


        Try

            Dim rs As Recordset

            rs = RecordsetCreator(SQL)

            If Not rs.EOF Then
                While Not rs.EOF
                    ' Appends without clearing Target, so calling again with the same SQL adds
                    ' duplicate entries.
                    Target.Add(rs(Fieldname).Value)
                    rs.MoveNext()
                    DoEvents()
                End While
            End If

            rs.Close()

        Catch ex As Exception
            Feedback(ex, "Error ACOMPL-001: " & ex.Message, "", "Error")
        End Try


    End Sub

    Function GetValue(SQL As String) As Double

        Dim res As Double = 0

        Try

            Dim rs As Recordset

            rs = RecordsetCreator(SQL)

            If Not rs.EOF Then
                ' The SQL must expose a column named Counter, e.g. Select Count(*) As Counter From
                ' Users; no row or an error gives 0.
                res = rs("Counter").Value
            End If

            rs.Close()

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return res
    End Function

    ''' <summary>
    ''' Get-or-create for a workplace type matched by name or code; a new row uses the same text for
    ''' both, e.g. "Depot" creates type Depot with code Depot.
    ''' </summary>
    Function ManageWorkplaceType(WorkplaceType As String) As Double

        Dim res As Double = 0

        Try

            Dim safeType As String = Replace(WorkplaceType, "'", "''")
            Dim rs As Recordset
            rs = RecordsetCreator("Select * From WorkplaceTypes Where WorkplaceType = '" & safeType & "' OR WorkplaceCode = '" & safeType & "'")

            If rs.EOF Then
                ExecuteCommand("Insert Into WorkplaceTypes (WorkplaceType, WorkplaceCode) Values ('" & safeType & "', '" & safeType & "')")
                rs.Close()
                rs = RecordsetCreator("Select * From WorkplaceTypes Where WorkplaceType = '" & safeType & "' OR WorkplaceCode = '" & safeType & "'")
            End If

            res = rs("IDWorkplaceType").Value
            rs.Close()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return res
    End Function

    Function RetrieveInspectionPeriod(IDStructure As Double) As Double
        Dim c As Double = 0

        Try
            Dim rs As Recordset
            ' Period for the structure's type, found through IDStructureType; 0 when there is no
            ' match or on a swallowed error.
            rs = RecordsetCreator("SELECT WorkplaceTypes.InspectionPeriod FROM OrgStructure JOIN WorkplaceTypes ON OrgStructure.IDStructureType = WorkplaceTypes.IDStructureType WHERE IDStructure = " & IDStructure)

            If Not rs.EOF Then
                c = rs("InspectionPeriod").Value
            End If

            rs.Close()
        Catch ex As Exception

        End Try

        Return c
    End Function

    ''' <summary>
    ''' Ensures the person has a login and returns its IDUser. An existing user is returned as is,
    ''' with nothing sent. A new user gets the ID (or else the EmployeeNumber) as username, a
    ''' generated password and the "Default tasking group", and the credentials are sent to each
    ''' non-empty contact.
    ''' </summary>
    Function PersonAsUser(IDPerson As Double) As Double

        Dim res As Double = 0

        Try

            Dim Mail As String = ""
            Dim Cell As String = ""
            Dim ID As String = ""
            Dim EmployeeNumber As String = ""
            Dim rs As Recordset

            rs = RecordsetCreator("Select * From Persons Where IDPerson = " & IDPerson)

            If Not rs.EOF Then
                ' A null field is taken as empty text.
                ID = rs("ID").Value & ""
                EmployeeNumber = rs("EmployeeNumber").Value & ""
                Cell = rs("Cell").Value & ""
                Mail = rs("Mail").Value & ""
            End If

            rs.Close()
            ' Hyphens are dropped, e.g. 555-0100 becomes 5550100, so a value made only of hyphens
            ' counts as empty.
            Mail = Mail.Replace("-", "")
            Cell = Cell.Replace("-", "")

            ' Without any contact the credentials could not be delivered, so no user is created
            ' and 0 is returned.
            If Mail = "" And Cell = "" Then
                Return 0
            End If

            rs = RecordsetCreator("Select IDUser From Users Where IDPerson = " & IDPerson)


            If rs.EOF Then

                Dim Username As String = ""

                If ID <> "" Then
                    Username = ID
                Else
                    Username = EmployeeNumber
                End If

                Dim pass As String = GeneratePassword()

                Dim IDUserGroup As Double = RetrieveValueWithInput("UserGroups", "UserGroup", "IDUserGroup", "Default tasking group")

                ExecuteCommand("Insert Into Users (IDPerson, IDUserGroup, Username, Password) Values (" & IDPerson & ", " & IDUserGroup & ", '" & Replace(Username, "'", "''") & "', '" & pass & "')")
                rs.Close()
                ' Re-read so the new IDUser can be returned; if the insert failed, reading IDUser
                ' below throws and the result stays 0.
                rs = RecordsetCreator("Select IDUser From Users Where IDPerson = " & IDPerson)


                Try
                    Dim sMessage As String = "Your Silo credentials: Username = " & Username & ", Password = " & pass

                    If Mail <> "" Then
                        Dim res2 As String = SendMessage(Mail, sMessage, "Silo software registration", 0, "Diagnostics front end")
                        ' Failed sends are recorded through Feedback but don't undo the created
                        ' user.
                        If res2 <> "OK" Then
                            Feedback(Nothing, res2, "", "Error")
                        End If
                    End If

                    If Cell <> "" Then
                        Dim res2 As String = SendMessage(Cell, sMessage, "Silo software registration", 0, "Diagnostics front end")
                        If res2 <> "OK" Then
                            Feedback(Nothing, res2, "", "Error")
                        End If
                    End If

                Catch ex As Exception
                    Feedback(ex, "Unable to send login details to user: " & ex.Message, "", "Error")
                End Try

            End If


            res = rs("IDUser").Value
            rs.Close()
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return res

    End Function

    ''' <summary>
    ''' Builds 8 characters, each drawn from one of three classes with equal odds: a digit, an
    ''' uppercase A–Z (codes 65–90) or a lowercase a–z (codes 97–122).
    ''' </summary>
    Function GeneratePassword() As String

        Dim res As String = ""

        Dim rd As RandomNumberGenerator = RandomNumberGenerator.Create()
        ' Draws from a cryptographic generator. Four random bytes form a UInt32, which is reduced
        ' modulo the range, so maxValue is exclusive. Example: 4000000000 mod 26 is 22, so
        ' nextValue(65, 91) gives 87, "W".
        Dim nextValue As Func(Of Integer, Integer, Integer) = Function(minValue As Integer, maxValue As Integer)
                                                                  Dim buffer(3) As Byte
                                                                  rd.GetBytes(buffer)
                                                                  Return minValue + CInt(BitConverter.ToUInt32(buffer, 0) Mod CUInt(maxValue - minValue))
                                                              End Function

        Try

            For i = 0 To 7

                Dim Chr1 As String = ""

                Dim counter As Integer = nextValue(1, 4)

                If counter = 1 Then
                    counter = nextValue(0, 10)
                    ' An Integer assigned to a String becomes its digit text, e.g. 7 becomes "7".
                    Chr1 = counter
                ElseIf counter = 2 Then
                    counter = nextValue(65, 91)
                    Chr1 = Chr(counter)
                ElseIf counter = 3 Then
                    counter = nextValue(97, 123)
                    Chr1 = Chr(counter)
                End If

                res = res & Chr1

            Next

        Catch ex As Exception

        End Try


        Return res

    End Function

    Function MonthDifference(StartDate As DateTime, EndDate As DateTime) As Integer

        Try
            ' DateDiff counts month boundaries crossed rather than whole months, so the last day
            ' of one month to the first day of the next gives 1; an error returns the Integer
            ' default 0.
            Return DateDiff(DateInterval.Month, StartDate, EndDate)
        Catch

        End Try
    End Function

    Sub GetMandates()

    End Sub

    Function ColourKeys(IDDashboard As Double, Multi As Integer, Marker As String) As String
        Dim c As String = "-"

        Try

            ' Quotes in Marker are doubled before it is placed inside the quoted SQL literal.
            Marker = CleanString(Marker, False, False, False, False)

            Dim rs As Recordset

            ' Matches dashboard, Multi and marker together; no match or a swallowed error leaves
            ' "-".
            rs = RecordsetCreator("Select * From ColourKeys Where IDDashboard = " & IDDashboard & " AND Multi = " & Multi & " AND Marker = '" & Marker & "'")

            If Not rs.EOF Then
                c = rs("ColourKey").Value
            End If

            rs.Close()

        Catch ex As Exception

        End Try

        Return c

    End Function

#Region "CCTV"

    Sub DeployCameras(IDStructure As Double)


    End Sub

    Structure ScreenLayout
        Dim X As Double
        Dim Y As Double
    End Structure

    Function PlaceScreen(Screen As String) As ScreenLayout
        Dim Res As ScreenLayout


    End Function

    Sub GetHost()

    End Sub

#End Region

End Module
