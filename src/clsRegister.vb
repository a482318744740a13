Option Strict Off
Option Explicit On
Imports System.IO
Imports Microsoft.Win32
''' <summary>
''' Tracks registration in a binary file next to the program and in HKLM registry values.
''' RegistrationCheck decides the state, and TestSerial accepts a key. Both persist what they find
''' through SaveSerialFile, and the frmRegister given to the constructor shows the result.
''' </summary>
Public Class clsRegister
    Protected m_Form As frmRegister
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public MyReservationID As String = "14"
    Public MySoftwareRegKey As String = "SOFTWARE\draviRio\FileBuilder\"
    ''' <summary>
    ''' The file holds five strings in this order: computer name, serial, key, use count and a
    ''' random GUID. RegistrationCheck reads back only the first four, in the same order.
    ''' </summary>
    Private regFile As String = jAppPath & "FileBuilder.config.pdb"
    Public MyDesc As String = "Product is currently unregistered!!!"
    Public MyStep As String = "Welcome to Registration"
    Public bKillAppAfterClose As Boolean = False
    Private pcName As String = ""
    ''' <summary>
    ''' Counts trial runs. It is written to the file as text, raised once per unregistered
    ''' RegistrationCheck, and capped at MaxUses.
    ''' </summary>
    Private usesCount As Integer = 0
    Private regKey As String = ""
    Public SerialNum As String = ""
    Private MaxUses As Integer = 10
    Private MyProduct As String
    Private MyVersion As String
    Private MyDIR As String
    Private MyCompatibility As String
    Private bUseNewKey As Boolean = False


    '--------------------------------------------------------------

    Public Function RegistrationCheck(ByVal ProductName As String, ByVal Version As String, ByVal Compatibility As String, ByVal DIR As String) As Boolean
        ' Returns True only when stored registration data is valid. Otherwise it counts a trial
        ' use, rewrites the file, shows the form with MyDesc and returns False.
        Dim sKey As String = ""
        Dim sKey2 As String = ""
        Dim bIsUnRegistered As Boolean = False
        MyProduct = ProductName
        MyVersion = Version
        MyCompatibility = Compatibility
        MyDIR = DIR
        Dim msg As String

        Dim bIsPCNameDifferent As Boolean = False
        ' A file from an earlier run decides the outcome. Without one, the registry values are
        ' examined instead.
        If File.Exists(regFile) Then
            SerialNum = ""
            Try
                'Check PC name on registration file, if different, regkey =""
                Dim fs As New FileStream(regFile, FileMode.Open)
                Dim s As String
                Dim b As New BinaryReader(fs)
                ' The fields are read in SaveSerialFile's write order. The count string is
                ' converted to Integer under Option Strict Off, so non-numeric text throws into
                ' the outer Catch.
                s = b.ReadString.ToUpper
                SerialNum = b.ReadString
                regKey = b.ReadString
                usesCount = b.ReadString
                ' pcName is upper-cased in the constructor. A file copied from another computer
                ' therefore counts as unregistered even when its key is valid.
                If s <> pcName Then
                    msg = "The computer name is different from when the program was registered." & vbCrLf & _
                    "If you have purchased and tranfered the program to a new computer, " & vbCrLf & _
                    "Please send us your Product Serial Number."
                    MessageBox.Show(msg, "Registration Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    bIsUnRegistered = True
                    bIsPCNameDifferent = True
                End If
                b.Close()
                'check regKey on registration file
                Dim res2 As String = "none"
                ' The expected key uses the serial's first four and last three characters. For
                ' serial "1130.248", x1 = 1130*0.97123+101 = 1198.49 and becomes 1198 on
                ' conversion to Integer, and x2 = 248*0.96123+316 = 554.39 becomes 554, giving
                ' "1198.554". A serial shorter than four characters throws, leaving res2 as
                ' "none".
                Try
                    Dim sn1 As String = SerialNum.Remove(4, Len(SerialNum) - 4)
                    Dim sn2 As String = SerialNum.Remove(0, Len(SerialNum) - 3)
                    Dim gd1 As String = regKey.Remove(4, Len(regKey) - 4)
                    Dim gd2 As String = regKey.Remove(0, Len(regKey) - 3)
                    Dim x1 As Integer = CDbl(sn1) * 0.97123 + 101
                    Dim x2 As Integer = CDbl(sn2) * 0.96123 + 316
                    res2 = x1 & "." & x2
                Catch ex As Exception
                End Try

                ' Either the derived key or the fixed literal key is accepted, but only when the
                ' computer name matched.
                If (res2 = regKey Or regKey = "1.7319.403") And Not bIsPCNameDifferent Then Return True 'All is correct, register already found

                ' The remaining-uses text is built from the count before this run is added.
                MyDesc = "Product not registered. You may use this software on a trial bases for " & MaxUses - usesCount & " more uses."
                usesCount += 1
                ' Once the count passes MaxUses it is held at MaxUses and the form is told to end
                ' the program after closing. Example: a stored "10" becomes 11, then is reset to
                ' 10.
                If usesCount > MaxUses Then
                    usesCount = MaxUses
                    MyDesc = "You have exceeded the " & MaxUses & " free trial uses."
                    bKillAppAfterClose = True
                ElseIf usesCount < 10 Then
                    usesCount = "0" & usesCount
                Else
                End If

                ' An existing serial is kept. A new one is made only when the file had none.
                If SerialNum = "" Then SerialNum = CreateSerialNumber(sKey)
                ' Rewriting with the old key and the new count carries the count into the next
                ' run.
                SaveSerialFile(SerialNum, regKey)
                bIsUnRegistered = True


            Catch ex As Exception
                ErrorHandle("Cannot check registration.", ex.Message, ex.StackTrace)
            End Try
        Else
            'has no registry entries
            Try
                ' Create New registry entry
                Dim reg As RegistryKey = Registry.LocalMachine.CreateSubKey(MySoftwareRegKey)
                ' CreateSubKey opens the key or creates it. Writing under HKLM can fail without
                ' sufficient rights, and that failure lands in the Catch below.
                reg.SetValue("Version", MyVersion)
                reg.SetValue("Dir", AddBackSlash(MyDIR))
                ' Find Serial number
                reg = Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\Interop.NameSpace." & MyReservationID & "\CLSID\")
                ' GetValue("") reads each key's default value.
                sKey = reg.GetValue("")
                reg = Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\SAPI.Extension." & MyReservationID & "\CLSID\")
                sKey2 = reg.GetValue("")
                reg.Close()
                ' Mid is 1-based, so these take characters 21–24 and 12–14. An absent value yields
                ' empty parts.
                Dim sn1 As String = Mid(sKey, 21, 4)
                Dim sn2 As String = Mid(sKey, 12, 3)
                Dim gd1 As String = Mid(sKey2, 21, 4)
                Dim gd2 As String = Mid(sKey2, 12, 3)
                SerialNum = sn1 & "." & sn2

                'check if code is correct
                If gd1 & "." & gd2 = sn1 & "." & sn2 And gd1 <> "" Then
                    SaveSerialFile(sn1 & "." & sn2, "1.7319.403")
                    Return True
                Else
                    bIsUnRegistered = True
                    If sKey2 = "" Then sKey2 = "{DB7C8D4B-F24C-46d8-A3D1-4948EDC00C2D}"
                    ' Characters 33–34 of the second value are read as the earlier use count.
                    Dim tmpUses As String = Mid$(sKey2, 33, 2) 'Get the last two digits
                    If Not IsNumeric(usesCount) Then sKey2 = "{DB7C8D4B-F24C-46d8-A3D1-4948EDC00C2D}" : tmpUses = 0
                    ' CDbl throws on a non-numeric tmpUses, which sends control to the Catch
                    ' below.
                    MyDesc = "Product not registered. You may use this software on a trial bases for " & MaxUses - CDbl(tmpUses) & " more uses."
                    usesCount += 1
                    If usesCount > MaxUses Then
                        usesCount = MaxUses
                        MyDesc = "You have exceeded the " & MaxUses & " free trial uses."
                        bKillAppAfterClose = True
                    ElseIf usesCount < 10 Then
                        usesCount = "0" & usesCount
                    Else
                    End If
                    ' Keeps the first 32 characters and appends the count, "F", the current second
                    ' and "}". For a count of 1 at second 7, the result ends in "1F7}". This
                    ' string is stored in the file as the key.
                    sKey2 = Mid$(sKey2, 1, 32) & usesCount & "F" & Now.Second & "}"
                    ' sKey is passed ByRef and comes back holding the new serial.
                    SerialNum = CreateSerialNumber(sKey)
                    SaveSerialFile(SerialNum, sKey2)
                    bIsUnRegistered = True
                End If

            Catch
                ' A failed registry read still produces a serial and a file, so the next run takes
                ' the file branch.
                MyDesc = "Product not registered. You may use this software on a trial bases for " & MaxUses - usesCount & " more uses."
                SerialNum = CreateSerialNumber(sKey)
                SaveSerialFile(SerialNum, sKey2)
                bIsUnRegistered = True
            End Try
        End If

        If bIsUnRegistered Then
            ' The serial is shown so the user can quote it when requesting a key.
            m_Form.ShowWarnings("Welcome to Product Registration", MyDesc, bKillAppAfterClose)
            m_Form.TextBox1.Text = SerialNum
        End If
        Return Not bIsUnRegistered
    End Function

    Public Function FindProductCode() As String
        Dim sGuid As String
        Dim regCode As RegistryKey
        Try
            ' Reads the same characters as RegistrationCheck. Any exception falls back to a serial
            ' computed from the system directory.
            regCode = Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\Interop.NameSpace." & MyReservationID & "\CLSID\")
            sGuid = regCode.GetValue("")
            Dim sn1 As String = Mid(sGuid, 21, 4)
            Dim sn2 As String = Mid(sGuid, 12, 3)

            FindProductCode = sn1 & "." & sn2
        Catch
            Dim tmp As String = ""
            FindProductCode = CreateSerialNumber(tmp)
        End Try

        'check if code is correct
        If FindProductCode = "" Then
            Dim tmp As String = ""
            FindProductCode = CreateSerialNumber(tmp)

        End If
    End Function

    '--------------------------------------------------------------
    Public Function TestSerial(ByVal ProductCode As String) As Boolean
        ' Any exception, such as a part too short for Remove or not numeric, jumps to ErrorHand.
        ' The function then returns its default of False, as it does for the blank checks.
        On Error GoTo ErrorHand

        If SerialNum = "" Then
            MessageBox.Show("Serial number cannot be blank.", "Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        If ProductCode = "" Then
            MessageBox.Show("Key cannot be blank.", "Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        Dim strCmpKey As String
        ' This is the same derivation as in RegistrationCheck. ProductCode is compared untrimmed,
        ' while the fixed key is compared after Trim.
        Dim sn1 As String = SerialNum.Remove(4, Len(SerialNum) - 4)
        Dim sn2 As String = SerialNum.Remove(0, Len(SerialNum) - 3)
        Dim gd1 As String = ProductCode.Remove(4, Len(ProductCode) - 4)
        Dim gd2 As String = ProductCode.Remove(0, Len(ProductCode) - 3)
        Dim x1 As Integer = CDbl(sn1) * 0.97123 + 101
        Dim x2 As Integer = CDbl(sn2) * 0.96123 + 316
        strCmpKey = x1 & "." & x2

        TestSerial = (strCmpKey = ProductCode)
        If ProductCode.Trim = "1.7319.403" Then TestSerial = True
        If TestSerial Then
            ' Saving the key lets the next RegistrationCheck succeed through the file branch,
            ' provided the computer name is unchanged.
            SaveSerialFile(SerialNum, ProductCode.Trim)
        Else
            MessageBox.Show("Registration information is not correct. Please make sure that the proper serial number was given when requesting a product key.", "Product Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Exit Function
ErrorHand:
        MessageBox.Show("Key cannot be validated: " & Err.Description & ".", "Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function
    '--------------------------------------------------------------

    Public Function CreateSerialNumber(ByRef returnGUID As String) As String

        ' some made up calcs... can be anything
        Dim Folder As String = System.Environment.SystemDirectory
        If Folder = "" Then Folder = Path.GetPathRoot(jAppPath) ' no system directory outside Windows
        ' get directory creation time, should not change
        Dim n As DateTime = System.IO.Directory.GetCreationTime(Folder)
        Dim ns As DateTime = Now
        ' The + operators bind before &. A folder created at month 4, day 12, second 30 gives
        ' 1100+30+4 = 1134 and 210+12+30 = 252, so "1134.252". The parts always stay in 1101–1171
        ' and 211–300, four digits and three digits, which fits the Remove-based splitting.
        Dim sn1 As String = 1100 + n.Second + n.Month & "." & 210 + n.Day + n.Second
        Dim sn1_1 As String = sn1.Remove(4, Len(sn1) - 4)
        Dim sn1_2 As String = sn1.Remove(0, Len(sn1) - 3)
        ' The serial is also handed back through the ByRef argument.
        returnGUID = sn1

        Return sn1
    End Function

    '--------------------------------------------------------------
    Public Sub SaveSerialFile(ByVal sn As String, ByVal gd As String)
        Try
            ' FileMode.Create replaces any earlier file, so each save holds exactly one record.
            Dim fs As New System.IO.FileStream(regFile, System.IO.FileMode.Create)
            Dim b As New BinaryWriter(fs)
            b.Write(pcName)
            b.Write(sn)
            b.Write(gd)
            b.Write(CStr(usesCount))
            ' A fresh GUID is written on every save, so the file's bytes change each time even
            ' when nothing else does.
            b.Write(System.Guid.NewGuid.ToString)
            b.Close()
        Catch ex As Exception
            ' A failure is shown to the user and is not rethrown.
            MsgBox("Cannot save registration info. " & vbCrLf & "Make sure have have permission to modify files in: " & jAppPath & vbCrLf & "Error: " & ex.Message)
        End Try
    End Sub
    Public Function RegistrationKill() As Boolean
        Dim reg As RegistryKey
        Dim sn As MsgBoxResult
        sn = MessageBox.Show("Are you sure you want to un-register your product license?", _
        "UNREGISTER", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
        ' After Yes, it overwrites the second registry value with the literal and deletes the
        ' file, ignoring failures of either step, then returns True. On No it returns the default
        ' False.
        If sn = MsgBoxResult.Yes Then
            Try
                reg = Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\SAPI.Extension." & MyReservationID & "\CLSID\")
                reg.SetValue("", "{DB7C8D4B-F24C-46d8-A3D1-4948EDC00C2D}")
            Catch
            End Try
            Try
                File.Delete(regFile)
                FileBuild.regDemo = False
            Catch ex As Exception
            End Try
            Return True
        Else
        End If

    End Function

    '--------------------------------------------------------------
    Public Sub New(ByVal frm As frmRegister)
        ' pcName is upper-cased so it compares equal to the upper-cased name read back from the
        ' file.
        m_Form = frm
        pcName = My.Computer.Name.ToUpper
    End Sub
End Class
