''' <summary>
''' The program's journal of what it does: each entry is written with the time, the user and the
''' part of the program, to SecLog.txt in the user's AccWin folder.
''' </summary>
Public Class SecLog

    ''' <summary>The part of the program an entry is about.</summary>
    Public Enum JournalSectioID
        None = 0
        Document = 1
        Warehouse = 2
        Factor = 3
        Tax = 4
    End Enum

    ''' <summary>The kind of an entry.</summary>
    Public Enum JournalType
        None = 0
        Normal = 1
        Info = 2
        [Error] = 3
    End Enum

    Private Shared ReadOnly Lock As New Object

    ''' <summary>The file the journal is written to.</summary>
    Public Shared ReadOnly Property LogFile As String
        Get
            Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "AccWin", "SecLog.txt")
        End Get
    End Property

    ''' <summary>Adds an entry to the journal. A journal that cannot be written never stops the work.</summary>
    Public Shared Sub SaveLog(ByVal Text As String, Optional ByVal Section As JournalSectioID = JournalSectioID.None, Optional ByVal Type As JournalType = JournalType.None)
        Try
            SyncLock Lock
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(LogFile))
                IO.File.AppendAllText(LogFile, Now.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & vbTab &
                                      PublicValues.CurUser.ID & vbTab & Section.ToString & vbTab & Type.ToString & vbTab & Text & vbCrLf)
            End SyncLock
        Catch ex As Exception
        End Try
    End Sub
End Class
