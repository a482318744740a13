Option Strict Off
Option Explicit On
Imports System
Imports System.Reflection
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.Win32

''' <summary>
''' Settings are kept in one file named from jAppPath, read by FileBuilSettings and written by
''' SaveFileBuilSettings.
''' </summary>
Module Module1
    Public regDemo As Boolean = True
    Public ItemListToChange As ArrayList
    Public gConfig As Settings
    Public gGenSettings As GeneralSettings
    Public configPath As String = AddBackSlash(jAppPath) & "FileBuilder.config"
    Public ModPath As String
    Public Const cD As String = "`"
    ''' <summary>
    ''' Reads a Settings object with BinaryFormatter. Any failure (missing file, corrupt data, a
    ''' different type) falls back to a new Settings with its field defaults, so callers always get
    ''' an object back.
    ''' </summary>
    Public Function FileBuilSettings() As Settings
        Dim fs As Stream
        Dim deserialize As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Try
            fs = File.OpenRead(configPath)
            FileBuilSettings = CType(deserialize.Deserialize(fs), Settings)
            fs.Close()
        Catch
            ' The stream may not have opened yet, so it is closed only if it exists.
            If fs IsNot Nothing Then fs.Close()
            FileBuilSettings = New Settings
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the config file with gConfig. A failure is reported through ErrorHandle and is
    ''' not rethrown.
    ''' </summary>
    Public Sub SaveFileBuilSettings()
        Dim serialize As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Try
            Using fs As Stream = File.Create(configPath)
                serialize.Serialize(fs, gConfig)
            End Using
        Catch ex As Exception
            ErrorHandle("Cannot save the settings.", ex.Message, ex.StackTrace)
        End Try
    End Sub

End Module
