''' <summary>
''' Appends timestamped lines to EnergijaDBUpdate.log in the executable's directory. The constructor
''' opens the file, seeks to its end so lines from earlier runs stay, and writes a separator and a
''' start line. Success becomes True only if all of that worked. AutoFlush sends every line to disk
''' immediately. WriteLine prefixes the current date and time, and Close writes a stop line and
''' closes the writer and the file, so WriteLine cannot be used after Close.
''' </summary>
Public Class Logging

#Region " Properties & variable declarations"

    Private pLogFile As System.IO.FileStream
    Private pStream As System.IO.StreamWriter
    Private pSuccess As Boolean = False

    Public ReadOnly Property Success() As Boolean

        Get
            Return pSuccess
        End Get

    End Property

#End Region

#Region " Constructor"

    Public Sub New()
        Try
            pLogFile = New System.IO.FileStream(My.Application.Info.DirectoryPath & "\" & "EnergijaDBUpdate.log", IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            pStream = New System.IO.StreamWriter(pLogFile)
            pStream.AutoFlush = True
            pStream.BaseStream.Seek(0, System.IO.SeekOrigin.End)

            pStream.WriteLine("----------------------------------------------")
            WriteLine("Program initiated")

            pSuccess = True

        Catch ex As Exception
            pSuccess = False
        End Try

    End Sub

#End Region

#Region " Methods"

    Public Sub WriteLine(ByVal line As String)
        pStream.WriteLine(Date.Now & ": " & line)
    End Sub

    Public Sub Close()
        WriteLine("Program stopped succesfully")
        pStream.Close()
        pLogFile.Close()
    End Sub

#End Region

End Class
