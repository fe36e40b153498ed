#Region "File and Send Buffer Definitions"

#Region "Range_Module"
Module Range
    '    from radio setup object, get the frequency endpoints
    '    retrieve the text in the control.
    '	convert contents to a number. compare against endpoints.
    '	if out of range, show error box;
    '	generate a single, three pt error indicator with destination in order to navigate to all errors. 
    '	error box title is the variable/field name followed by "error". if no title is supplied, generate one
    '	if it lives inside a form, it requires information to re-create itself; specifically, an identification
    '	token, or name of the module which caused it. the id token could be also used to set up gotoErrorLine
    '	functionality. It must be saved in some module, with a loop to find and validate it. Since the form names 
    '	are static, the condition statement is also static. If a form is being loaded, the statement will not find it;
    '	therefore, it must excecute, and place it in the list. at that point, the value is also set. Then it is loaded.
    '	a special case exists for a form control that is not a text box.
    '	Always use default range values from phase 2.
    '    module/field  type (int float freq byte text) min/max   validChars

    '   catch any errors generated in trying to pass the original object fields which do not exist.

    Private Const INTEGER_FIELD As Integer = 0
    Private Const DOUBLE_FIELD As Integer = 1
    Private Const FREQ_FIELD As Integer = 2
    Private Const PHONE_FIELD As Integer = 3
    Private Const TEXT_FIELD As Integer = 4
    ''' <summary>
    ''' These are shared by every check and overwritten on each call, so any read after a parse sees
    ''' the last field parsed.
    ''' </summary>
    Private thisFieldType As Integer, thisMax As Double, thisMin As Double, thisMinDigits As Integer
    Public Function FreqRangeCheck(ByRef field As Object, ByRef RadioData As t_Radio) As Boolean

        Dim bGoodData As Boolean = True
        ' Empty text is checked as zero, and the field is left showing "0".
        If field.Text = "" Then field.Text = "0"
        thisMax = Val(RadioData.ReadOnlys.RADFRQH) '    ScreenDefs has already converted H125 to MHz.
        thisMin = Val(RadioData.ReadOnlys.RADFRQL)
        If Not IsNumeric(field.Text) OrElse (CDbl(field.Text) > thisMax Or CDbl(field.Text) < thisMin) Then
            field.ForeColor = Color.Red
            MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz", MsgBoxStyle.Exclamation, "Warning!")
            ' MsgBox is modal, so the red text shows only while the box is open, and the colours
            ' are reset once it closes.
            field.ForeColor = Color.Black
            field.BackColor = Color.White

            ' Unlike CompareMinMax, the out-of-range text is kept in the field.
            bGoodData = False
        End If
        Return bGoodData
    End Function

    Public Function CompareMinMax(ByRef field As TextBox) As Boolean
        ParseFieldMinMax(CStr(field.Tag))
        If field.Text = "" Then field.Text = "0"
        ' Comparing a String with a Double converts the text to a number. Non-numeric text is
        ' reported as out of range here.
        If Not IsNumeric(field.Text) OrElse field.Text > thisMax Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            ' The field is cleared, so the next check of an empty field starts from "0".
            field.Text = ""
            frmMain.Show()
            Return False
        ElseIf field.Text < thisMin Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            frmMain.Show()
            Return False
        Else
            Return True
        End If
    End Function
    Public Function CompareMinMaxRTB(ByRef field As RichTextBox) As Boolean
        ' Non-numeric text jumps to the handler below, which returns False and leaves the text in
        ' place.
        On Error GoTo CmpMinMaxFuncErr
        ParseFieldMinMax(CStr(field.Tag))
        ' A RichTextBox can hold a lone line feed when emptied, so that counts as empty too.
        If field.Text = "" Or field.Text = vbLf Then
            field.Text = "0"
            field.SelectionAlignment = HorizontalAlignment.Center
        End If
        Dim goodData As Boolean = True
        If field.Text > thisMax Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            goodData = False
            frmMain.Show()
            Return goodData  'this breaks out of the sub, making it a function
        ElseIf field.Text < thisMin Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            goodData = False
            frmMain.Show()
            Return goodData      'this breaks out of the sub, making it a function
        End If
        Return goodData      'this breaks out of the sub, making it a function

CmpMinMaxFuncErr:
        MsgBox("Error in data." & field.Text, MsgBoxStyle.OkOnly, "Form System Error")
        Return False
    End Function
    Public Function ParseFieldMinMax2(ByVal varstr As String) As String
        '  pattern is "X|min|max" where X is a letter indicating type. types are
        '  I = integer, F = real, D = real (old L = long)
        Dim result As String = Nothing
        Dim gotmax As Boolean, thischar As String
        Dim thispos As Integer, thisnum As String

        thisnum = ""
        ' This uses the same parse as ParseFieldMinMax, but also returns the limits as text, for
        ' example "0 to 255".
        thispos = 3
        gotmax = False
        Do
            thischar = Mid(varstr, thispos, 1)
            If thischar = "|" Then
                If gotmax Then
                    thisMax = CDbl(thisnum)
                Else
                    thisMin = CDbl(thisnum)
                    ' The digit count of the min text, for example 1 for "0".
                    thisMinDigits = Len(thisnum)
                End If
                thisnum = ""
                gotmax = True
            Else
                thisnum = thisnum & thischar
            End If
            thispos = thispos + 1
        Loop While thischar <> ""
        result = thisMin & " to " & thisMax
        Return result
    End Function

    Private Sub ParseFieldMinMax(ByVal varstr As String)
        '  pattern is "X|min|max" where X is a letter indicating type. types are
        '  I = integer, F = real, D = real (old L = long)
        Dim gotmax As Boolean, thischar As String
        Dim thispos As Integer, thisnum As String

        thisnum = ""
        thispos = 3
        gotmax = False
        Do
            ' Scanning starts at position 3, past the type letter and its bar. The first "|"
            ' stores min and the next stores max. For "I|0|255|", min is 0 and max is 255. The tag
            ' must end with "|", or max keeps the value from the previous tag.
            thischar = Mid(varstr, thispos, 1)
            If thischar = "|" Then
                If gotmax Then
                    thisMax = CDbl(thisnum)
                Else
                    thisMin = CDbl(thisnum)
                    thisMinDigits = Len(thisnum)
                End If
                thisnum = ""
                gotmax = True
            Else
                thisnum = thisnum & thischar
            End If
            thispos = thispos + 1
        Loop While thischar <> ""
    End Sub
    Private Sub ParseFieldType(ByVal varstr As String)
        '	First letter of the tag will indicate field limits:
        ' 	F = Frequency, D = Double, I = Integer, T = Text, P = Phone Number
        Select Case CByte(Asc(Left(varstr, 1)))
            Case Asc("D") : thisFieldType = DOUBLE_FIELD
            Case Asc("F") : thisFieldType = FREQ_FIELD
            Case Asc("I") : thisFieldType = INTEGER_FIELD
            Case Asc("P") : thisFieldType = PHONE_FIELD
            Case Asc("T") : thisFieldType = TEXT_FIELD
        End Select
    End Sub

    ''' <summary>
    ''' Only these extra ASCII characters return True: '-' (only when the current min is below
    ''' zero), '.', '#', '*' and ',', or printable 32 to 126 for text. Every other byte, digits
    ''' included, returns False.
    ''' </summary>
    Private Function goodKey(ByVal fieldType As Integer, ByVal tbyte As Byte) As Boolean
        Select Case fieldType
            Case INTEGER_FIELD
                If thisMin < 0 And tbyte = 45 Then Return True
            Case FREQ_FIELD, DOUBLE_FIELD
                If tbyte = 46 Then Return True
            Case PHONE_FIELD
                If tbyte = 35 Or tbyte = 42 Or tbyte = 44 Then Return True
            Case TEXT_FIELD
                If tbyte >= 32 And tbyte <= 126 Then Return True
        End Select
        Return False
    End Function
    Public Function RangeCheck(ByVal field As TextBox) As Boolean
        Dim result As Boolean = False
        ' Empty text returns False without any range check.
        If field.Text = "" Then Exit Function
        Dim strFieldText As String = field.Text

        ParseFieldMinMax(CStr(field.Tag))
        ParseFieldType(CStr(field.Tag))

        result = CompareMinMax(field)
        Return result

    End Function

End Module
#End Region

#End Region
