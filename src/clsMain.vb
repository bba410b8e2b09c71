Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' Builds and checks machine-bound licence and support (AMC) keys, and holds small helpers used
''' elsewhere in the program. GetDriveSerialNumber puts three edition and client letters before the
''' C: volume serial. GetLicenceKey turns that 11-character string into five dash-separated checksum
''' groups. GetAMCKey interleaves an expiry date, a support type, a checksum of a licence key and a
''' key number into four 5-character groups, which getAmcDate, getSupportType and IsvalidAMCKey read
''' back at fixed positions. clsPKey converts the same 11-character string to and from a reversible
''' 7-group key of 3-digit character codes, while the AMC and value-parsing code branches on the
''' shared lg_Edition value.
''' </summary>
Public Class clsLkey
    Enum eEdition
        Basic = 1
        Standard = 2
        [Enterprise] = 4
        Online = 5
        MyEdition = 6
        My = MyEdition
        ChannelPartner = 7
    End Enum
    Enum eClientType
        [None] = 1
        Client = 2
        Server = 3
        Local = 4
        SMB = 5
        Enterprise = 6
    End Enum

    Enum eAMCType
        Basic = 1
        Standard = 2
        Premium = 3
    End Enum

    ''' <summary>
    ''' Reads the C: volume serial through WMI (Win32_LogicalDisk) and puts "E", an edition letter
    ''' and a client letter before it, so Standard with Client gives "ESC" followed by the serial.
    ''' </summary>
    Function GetDriveSerialNumber(ByVal EditionType As eEdition, ByVal ClientType As eClientType) As String
        Const DriveToCheck As String = "C:"
        Dim ddisk As Management.ManagementObject
        Dim eKey As String = "E"
        Select Case EditionType
            Case eEdition.Basic
                eKey &= "B"
            Case eEdition.Standard
                eKey &= "S"
            Case eEdition.MyEdition
                eKey &= "M"
            Case eEdition.Enterprise
                eKey &= "E"
        End Select

        Select Case ClientType
            Case eClientType.None
                eKey &= "x"
            Case eClientType.Server
                eKey &= "S"
            Case eClientType.Client
                eKey &= "C"
        End Select
        Dim n = "Win32_LogicalDisk=""" & DriveToCheck & """"
        ddisk = New Management.ManagementObject(n)

        ' getPKey and GetLicenceKey read three letters before the 8-digit serial: "x" for an edition or client type not named above (Lite).
        Return eKey.PadRight(3, "x"c) & ddisk.Item("VolumeSerialNumber")

    End Function
    ''' <summary>
    ''' Uses the same letter choices as GetDriveSerialNumber but starts with "T" and does no
    ''' padding, so an edition and client type not named here return just "T".
    ''' </summary>
    Function GetPrifix(ByVal EditionType As eEdition, ByVal ClientType As eClientType) As String
        Dim eKey As String = ("T")
        Select Case EditionType
            Case eEdition.Basic
                eKey &= "B"
            Case eEdition.Standard
                eKey &= "S"
            Case eEdition.MyEdition
                eKey &= "M"
            Case eEdition.Enterprise
                eKey &= "E"
        End Select

        Select Case ClientType
            Case eClientType.None
                eKey &= "x"
            Case eClientType.Server
                eKey &= "S"
            Case eClientType.Client
                eKey &= "C"
        End Select
        Return eKey
    End Function

    ''' <summary>
    ''' HDDNo needs at least 11 characters, because indexes up to 10 are read and Substring throws
    ''' past the end. The first group is the sum of all character codes plus 2, and only a 3-digit
    ''' sum is widened to 4 digits.
    ''' </summary>
    Function GetLicenceKey(ByVal HDDNo As String)
        Dim charNo As Long
        Dim ASCIIno As Long = 0
        Dim vAns As String = ""

        ASCIIno = 0
        For charNo = 0 To HDDNo.Length - 1
            ASCIIno = ASCIIno + Asc(HDDNo.Substring(charNo, 1))
        Next charNo

        ASCIIno += 2

        Dim Res As String = ASCIIno.ToString
        Select Case Res.Length

            Case 3
                Res = "0" & Res

        End Select
        vAns = Res

        ' For a prefix "ESC" this is 69 + 83 + 67 + 300 = 519.
        ASCIIno = Asc(HDDNo.Substring(0, 1)) + Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(2, 1)) + 300

        vAns = vAns & "-" & ASCIIno.ToString
        ' Uses characters 3-5 and 8-10 and skips 6-7, while the next group adds all of 3-10 and
        ' the last group adds the odd positions 1, 3, 5, 7 and 9.
        ASCIIno = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 22
        vAns = vAns & "-" & ASCIIno.ToString
        ASCIIno = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(6, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 104
        vAns = vAns & "-" & ASCIIno.ToString
        ASCIIno = Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(9, 1)) + 5112
        vAns = vAns & "-" & ASCIIno.ToString
        Return vAns

    End Function
    ''' <summary>
    ''' Has the same layout as GetLicenceKey but different added constants, so the two produce
    ''' different keys for the same input.
    ''' </summary>
    Function _old_GetLicenceKey(ByVal HDDNo As String)
        Dim charNo As Long
        Dim ASCIIno As Long = 0
        Dim vAns As String = ""

        ASCIIno = 0
        For charNo = 0 To HDDNo.Length - 1
            ASCIIno = ASCIIno + Asc(HDDNo.Substring(charNo, 1))
        Next charNo

        ASCIIno += 2

        Dim Res As String = ASCIIno.ToString
        Select Case Res.Length

            Case 3
                Res = "0" & Res

        End Select
        vAns = Res

        ASCIIno = Asc(HDDNo.Substring(0, 1)) + Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(2, 1)) + 100

        vAns = vAns & "-" & ASCIIno.ToString
        ASCIIno = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 33
        vAns = vAns & "-" & ASCIIno.ToString
        ASCIIno = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(6, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 140
        vAns = vAns & "-" & ASCIIno.ToString
        ASCIIno = Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(9, 1)) + 1234
        vAns = vAns & "-" & ASCIIno.ToString
        Return vAns

    End Function

    ''' <summary>
    ''' Stores the key under "LKey" through modConnection. A failure is only shown in a message box
    ''' and not rethrown, so the caller cannot tell that it failed.
    ''' </summary>
    Sub RegisterLicenseKey(ByVal LicenseKey As String)
        Try
            modConnection.wf_WriteINI_LicenseKey("LKey", LicenseKey)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Sub RegisterAMCKey(ByVal AMCKey As String)
        Try
            modConnection.wf_WriteINI_LicenseKey("AMCKey", AMCKey)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the date encoding in GetAMCKey by reading digit pairs at fixed key positions. A day
    ''' stored as "18" gives 18 - 13 = 5, and a year stored as "76" gives 76 - 46 + 2000 = 2030.
    ''' </summary>
    Function getAmcDate(ByVal AMCKey As String) As Date
        Dim vDay As String = ""
        Dim vmonth As String = ""
        Dim vyear As String = ""
        Dim Tmp_amcDay As Long = 0
        Dim Tmp_amcMonth As Long = 0
        Dim Tmp_amcYear As Long = 0
        vDay = Mid(AMCKey, 15, 1) & Mid(AMCKey, 17, 1)
        vmonth = Mid(AMCKey, 7, 1) & Mid(AMCKey, 10, 1)
        vyear = Mid(AMCKey, 2, 1) & Mid(AMCKey, 4, 1)

        Tmp_amcDay = CDbl(vDay) - 13
        Tmp_amcMonth = CDbl(vmonth) - 22
        Tmp_amcYear = CDbl(vyear) - 46 + 2000

        ' The year-month-day text is turned into a Date by the implicit conversion on return.
        Return Tmp_amcYear.ToString & "-" & Tmp_amcMonth.ToString & "-" & Tmp_amcDay.ToString
    End Function
    Function getSupportType(ByVal AMCKey As String) As eAMCType
        ' Character 20 is the second character of the fourth group, where GetAMCKey places
        ' SupportType, so it must be a digit.
        Dim vType As Long = CLng(Mid(AMCKey, 20, 1))
        Return vType
    End Function

    ''' <summary>
    ''' Builds a key of four 5-character groups separated by dashes. The expiry, the licence-key
    ''' checksum and the key number are spread across fixed positions that the reading functions
    ''' above and below depend on, so the layout cannot change on one side only.
    ''' </summary>
    Function GetAMCKey(ByVal ExpiryDate As Date, ByVal SupportType As eAMCType, Optional ByVal Lkey As String = "", Optional ByVal OldAMCKey As String = "") As Object
        Dim lKeyNo = OldAMCKey
        Dim vICount As Long = 0
        Dim vKeyNoDay As String = ""
        Dim vKeyNoMonth As String = ""
        Dim vYear As String = ""
        Dim ChecksumDay As Long = 0
        Dim vFour1, vFour2, vFour3, vFour4 As String
        Dim lKeyAscii As Long = 0
        Dim vnLKCode As String = ""
        Dim vActKeyNo As String = ""
        Dim vDeskSer As String
        Dim vEditionCode, vClientCode As Long
        vKeyNoDay = ""
        vKeyNoMonth = ""
        vYear = ""
        vActKeyNo = ""
        ChecksumDay = 0
        ' The offsets keep the day (14 to 44) and the month (23 to 34) at two digits. The year's
        ' last two digits get 46 added, so 30 becomes 76.
        vKeyNoDay = (ExpiryDate.Day + 13).ToString
        vKeyNoMonth = (ExpiryDate.Month + 22).ToString
        vYear = Mid(ExpiryDate.Year, 3, 2)
        vYear = (CInt(vYear) + 46)
        vnLKCode = ""
        lKeyAscii = 0
        ' Only Standard and Basic set the codes, so any other lg_Edition leaves both at 0 and the
        ' derived prefix becomes "Exx".
        Select Case lg_Edition
            Case eEdition.Standard
                vClientCode = eClientType.Client
                vEditionCode = eEdition.Standard
            Case eEdition.Basic
                vClientCode = eClientType.None
                vEditionCode = eEdition.Basic
        End Select
        ' With no licence key given, the key is derived from this machine's drive serial.
        If Lkey = "" Then
            vDeskSer = GetDriveSerialNumber(vEditionCode, vClientCode)
            lKey = GetLicenceKey(vDeskSer)
        Else
            lKey = Lkey
        End If

        Dim i As Int16 = 0
        ' Adds the key's character codes and pads the total to 4 digits. Only the first four
        ' digits are placed later, so a total above 9999 loses its last digit.
        For i = 1 To lKey.Length
            lKeyAscii = lKeyAscii + Asc(Mid(lKey.ToString, i, 1))
        Next
        vnLKCode = lKeyAscii.ToString
        vnLKCode = Pad0(vnLKCode, 4)

        Dim vnLK As String = GetLicenceKey(lKey)

        ' Writes OldAMCKey as given, before it is reduced below.
        wf_WriteINI_LicenseKey("AMCKey", lKeyNo)


        ' A blank old key becomes "12345". Otherwise its character codes are added and padded to 5
        ' digits, so "AB" gives 65 + 66 = 131, which becomes "00131".
        If lKeyNo = "" Then
            lKeyNo = "12345"
        Else
            For i = 1 To lKeyNo.Length
                vICount = vICount + Asc(Mid(lKeyNo, i, 1))
            Next i
            lKeyNo = Pad0(vICount, 5)
        End If

        For i = 1 To lKey.Length
            ChecksumDay = ChecksumDay + Asc(Mid(lKey.ToString, i, 1))
        Next i

        ' Asc of a number takes the code of the first character of its text, so day 9 adds 57 and
        ' year 2030 adds the code of "2", which is 50.
        ChecksumDay = ChecksumDay + _
            Asc(ExpiryDate.Day) + Asc(ExpiryDate.Month) + Asc(ExpiryDate.Year)
        For i = 1 To lKeyNo.Length
            ChecksumDay = ChecksumDay + Asc(Mid(lKeyNo.ToString, i, 1))
        Next i

        ' Group 1 holds key-number digit 1, year digit 1, checksum digit 1, year digit 2 and
        ' key-number digit 2. Group 2 holds month 1, checksum 2 and 3, month 2 and key-number 3.
        ' Group 3 holds key-number 4 and 5, day 1, checksum 4 and day 2.
        vFour1 = Mid(lKeyNo, 1, 1) & Mid(vYear, 1, 1) & _
          Mid(vnLKCode, 1, 1) & Mid(vYear, 2, 1) & _
          Mid(lKeyNo, 2, 1)
        vFour2 = Mid(vKeyNoMonth, 1, 1) & Mid(vnLKCode, 2, 1) & _
           Mid(vnLKCode, 3, 1) & Mid(vKeyNoMonth, 2, 1) & _
           Mid(lKeyNo, 3, 1)
        vFour3 = Mid(lKeyNo, 4, 1) & Mid(lKeyNo, 5, 1) & _
         Mid(vKeyNoDay, 1, 1) & Mid(vnLKCode, 4, 1) & _
         Mid(vKeyNoDay, 2, 1)
        ' SupportType sits at the second position of the last group, between the first four digits
        ' of ChecksumDay.
        vFour4 = Mid(ChecksumDay, 1, 1) & _
          SupportType & Mid(ChecksumDay, 2, 1) & Mid(ChecksumDay, 3, 1) & _
          Mid(ChecksumDay, 4, 1)
        vActKeyNo = vFour1 & "-" & vFour2 & "-" & vFour3 & "-" & vFour4
        Return vActKeyNo
    End Function

    ''' <summary>
    ''' Compares only the four licence-key checksum digits in the AMC key. The date, support type
    ''' and key number do not affect the result.
    ''' </summary>
    Function IsvalidAMCKey(ByVal AMCKey As String, Optional ByVal Lkey As String = "") As Boolean
        Dim vDeskSer As String
        Dim vEditionCode, vClientCode As Long
        Dim txt1, txt2, txt3 As String
        Dim vKeyChecksum, vLkeyChecksum As String
        Dim i As Int16 = 0
        Dim lKeyNo As String = ""
        Dim vnLKCode As String = ""
        Dim lKeyAscii As Long = 0

        Dim vICount As Long = 0

        txt1 = Mid(AMCKey, 1, 5)
        txt2 = Mid(AMCKey, 7, 5)
        txt3 = Mid(AMCKey, 13, 5)

        ' Reads whole-key positions 3, 8-9 and 16, which are exactly where GetAMCKey placed
        ' vnLKCode.
        vKeyChecksum = Mid(txt1, 3, 1) & Mid(txt2, 2, 2) & Mid(txt3, 4, 1)

        lKeyNo = Mid(txt1, 1, 1) & Mid(txt1, 5, 1) & _
             Mid(txt2, 5, 1) & Mid(txt3, 1, 2)

        vnLKCode = ""
        lKeyAscii = 0
        Select Case lg_Edition
            Case eEdition.Standard
                vClientCode = eClientType.Client
                vEditionCode = eEdition.Standard
            Case eEdition.Basic
                vClientCode = eClientType.None
                vEditionCode = eEdition.Basic
        End Select
        ' Uses the given Lkey as it is. When it is omitted, its sum is 0, so only keys carrying
        ' "0000" match.
        lKey = Lkey
        For i = 1 To lKey.Length
            lKeyAscii = lKeyAscii + Asc(Mid(lKey.ToString, i, 1))
        Next
        vnLKCode = lKeyAscii.ToString
        vnLKCode = Pad0(vnLKCode, 4)

        If vKeyChecksum <> vnLKCode Then
            IsvalidAMCKey = False
        Else
            IsvalidAMCKey = True
        End If
    End Function

    ''' <summary>
    ''' Function will pad 0's infront of the specified string, 
    ''' so the resultant string has a length no shorter than the specified Place.
    ''' </summary>
    ''' <param name="str1">String to be padded</param>
    ''' <param name="place">Minimum resultant string length</param>
    ''' <returns>Resultant string</returns>
    Private Function Pad0(ByVal str1 As String, ByVal place As Long)
        Dim vResults As String = str1
        Dim intCount1 As Int16

        ' Adds one zero for each missing character, so "987" with place 4 gives "0987". A string
        ' that is already long enough is returned unchanged.
        For intCount1 = str1.Length To CShort(place - 1)
            vResults = "0" & vResults
        Next

        Return vResults
    End Function
End Class
Public Class clsPKey
    ''' <summary>
    ''' Writes each character as its 3-digit code, so "E" becomes "069" and "x" becomes "120". The
    ''' 33 digits from the first 11 characters are then regrouped in a scrambled order. At least 11
    ''' characters are needed, and any further digits are dropped.
    ''' </summary>
    Public Function getPKey(ByVal hddNo As String)
        Dim tmpHDDno As String = ""
        Dim tConvHddNo As String = ""
        Dim i As Long = 0
        For i = 0 To hddNo.Length - 1
            tConvHddNo = ""
            tConvHddNo = Asc(hddNo.Substring(i, 1))
            Select Case tConvHddNo.Length - 1
                Case 0
                    tConvHddNo = "00" & tConvHddNo
                Case 1
                    tConvHddNo = "0" & tConvHddNo
            End Select

            tmpHDDno &= tConvHddNo
        Next
        Return tmpHDDno.Substring(8, 5) & "-" & tmpHDDno.Substring(28, 5) & "-" & tmpHDDno.Substring(18, 5) & "-" & _
            tmpHDDno.Substring(0, 3) & "-" & tmpHDDno.Substring(23, 5) & "-" & tmpHDDno.Substring(13, 5) & "-" & tmpHDDno.Substring(3, 5)

    End Function

    ''' <summary>
    ''' Undoes getPKey. It takes the groups at their fixed offsets in the 39-character dashed key
    ''' and rebuilds the 33 digits in their first order.
    ''' </summary>
    Public Function GetHDDNo(ByVal PKey As String)
        Dim tmpPKey As String
        Dim PKeyText As String
        Dim i As Long = 0
        Dim tmpPKeyText As Object
        PKeyText = ""
        PKeyText &= PKey.Substring(18, 3)
        PKeyText &= PKey.Substring(34, 5)
        PKeyText &= PKey.Substring(0, 5)
        PKeyText &= PKey.Substring(28, 5)
        PKeyText &= PKey.Substring(12, 5)
        PKeyText &= PKey.Substring(22, 5)
        PKeyText &= PKey.Substring(6, 5)

        tmpPKey = PKeyText

        tmpPKeyText = ""
        ' Each 3-digit slice is converted back to one character, so "069" becomes "E".
        For i = 0 To tmpPKey.Length - 1 Step 3
            tmpPKeyText &= Chr(tmpPKey.Substring(i, 3))
        Next
        Return tmpPKeyText

    End Function

End Class

Public Class ClsTerminalServices
    ''' <summary>
    ''' Is true when the program runs in a remote desktop session.
    ''' </summary>
    Public Shared Function IsTerminalServices() As Boolean
        Try
            Return System.Windows.Forms.SystemInformation.TerminalServerSession
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class

Public Class ClsValidation
    Public Shared Function IsValidEmail(ByVal email As String) As Boolean
        Try
            Dim bValid As Boolean = False
            Dim sTmpEmail() As String = email.Split("@".ToCharArray(), 2)

            If (((sTmpEmail.Length = 2) And (InStr(Trim(email), " ") = 0))) Then
                Dim sLname As String = sTmpEmail(0)
                Dim sDname As String = sTmpEmail(1)
                If (sDname.Split(".".ToCharArray(), 2).Length = 2) Then
                    bValid = True
                End If
            Else
                Dim sLname As String = String.Empty
                Dim sDname As String = String.Empty
                bValid = False
            End If

            Return bValid
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class

Public Class ClsValueParser
    ''' <summary>
    ''' Editions 1, 2, 4, 6 and 8 get a Boolean back and 3 and 7 get 1 or 0, with DBNull treated as
    ''' false. Any other edition returns the value unchanged.
    ''' </summary>
    Public Shared Function BooleanValue(ByVal Value As Object) As Object
        Try
            Try
                Select Case lg_Edition
                    Case 1, 2, 4, 6, 8
                        If IsDBNull(Value) Then Value = False
                        If (Value = 1) Or (Value = True) Then
                            Value = True
                        Else
                            Value = False
                        End If
                    Case 3, 7
                        If IsDBNull(Value) Then Value = 0
                        If (Value = True) Or (Value = 1) Then
                            Value = 1
                        Else
                            Value = 0
                        End If
                End Select
                Return Value
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            ' Runs after the return value has been taken, so it does not change the result.
            Value = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the current-date function text that matches lg_Edition, or an empty string for
    ''' editions not listed.
    ''' </summary>
    Public Shared Function GetdbDate() As String
        Dim dbDate As String = ""
        Try
            Try
                Select Case lg_Edition
                    Case 1, 2, 4, 6, 8
                        dbDate = "date()"
                    Case 3, 7
                        dbDate = "Getdate()"
                End Select
                Return dbDate
            Catch ex As Exception
                Throw ex
            End Try
        Finally
        End Try
    End Function
End Class

''' <summary>
''' Acts as a property-grid editor that opens a folder picker for the dialog kinds it knows.
''' </summary>
Friend Class FilteredFileNameEditor
    Inherits UITypeEditor
    Dim ofd As New OpenFileDialog
    Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function
    Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        ' The global gs_Dialog chooses the picker. Only "DMS" and "Backup" open a folder browser,
        ' and both behave the same.
        Select Case ObjectForm.gs_Dialog
            Case "DMS"
                Using fd As New FolderBrowserDialog
                    fd.ShowDialog()
                    If fd.SelectedPath <> "" Then
                        Return fd.SelectedPath
                    End If
                End Using
            Case "Backup"
                Using fd As New FolderBrowserDialog
                    fd.ShowDialog()
                    If fd.SelectedPath <> "" Then
                        Return fd.SelectedPath
                    End If
                End Using
        End Select
        ' Reached when no folder was chosen or the dialog kind is unknown, so the base editor's
        ' result is used.
        Return MyBase.EditValue(context, provider, value)
    End Function
End Class

Public Class Customer
    Private mpath As String
    ''' <summary>
    ''' Makes a property grid show a button on this property that opens FilteredFileNameEditor.
    ''' </summary>
    <Editor(GetType(FilteredFileNameEditor), GetType(UITypeEditor))> _
    Public Property DMS_Path() As String
        Get
            Return mpath
        End Get
        Set(ByVal value As String)
            mpath = value
        End Set
    End Property
End Class
