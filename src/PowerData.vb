Imports System.IO

Public Class PowerData

    Public Players As New Hashtable

    ''' <summary>
    ''' None until a load succeeds, and again once a file is not found and the list is left empty,
    ''' so the next Hitters or Pitchers load always reads the file.
    ''' </summary>
    Public _pType As PlayerType = PlayerType.None
    Public Sub Load(ByVal cb As ComboBox, ByVal panel As StatusBarPanel, ByVal type As PlayerType)

        If Me.TypeLoaded = type Then
            Exit Sub
        End If
        panel.Text = "Loading..."
        cb.Items.Clear()
        Players.Clear()
        Dim filename As String
        ' Any type other than Hitters, None included, reads pitchers.csv and is later recorded as
        ' Pitchers.
        If type = PlayerType.Hitters Then
            filename = "power.csv"
        Else
            filename = "pitchers.csv"
        End If

        Dim fs As FileStream
        Try
            ' The parent folder is tried first; both paths resolve against the working directory.
            If File.Exists("..\" + filename) Then
                fs = New FileStream("..\" + filename, FileMode.Open)
            Else
                fs = New FileStream(filename, FileMode.Open)
            End If
        Catch
            Me.TypeLoaded = PlayerType.None
            MsgBox(filename & " not found. Please place it in the folder with the executable.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BIPChart")
            Exit Sub
        End Try


        Try
            Dim reader As New StreamReader(fs)
            Dim line As String
            Dim numLines As Integer = 0

            'Skip the header
            reader.ReadLine()
            line = reader.ReadLine()
            Dim words As String()
            While line IsNot Nothing
                words = line.Split(",")
                ' A blank or short line is no player row (a row has 36 fields): it is skipped and
                ' takes no key.
                If words.Length < 36 Then
                    line = reader.ReadLine()
                    Continue While
                End If

                ' Keys number the player rows from 0, added in the same order as the combo items,
                ' so an item's index is its key.
                Players.Add(numLines, words)
                cb.Items.Add(words(17) & " " & words(18) & " " & words(19))
                line = reader.ReadLine()

                If numLines Mod 50 = 0 Then
                    panel.Text = "Loading " & words(17) & " " & numLines.ToString
                End If
                numLines += 1
            End While
        Finally
            fs.Close()
        End Try
        If type = PlayerType.Hitters Then
            Me.TypeLoaded = PlayerType.Hitters
        Else
            Me.TypeLoaded = PlayerType.Pitchers
        End If
        panel.Text = "Ready"
    End Sub

    Public Property TypeLoaded() As PlayerType
        Get
            Return Me._pType
        End Get

        Set(ByVal Value As PlayerType)
            Me._pType = Value
        End Set

    End Property
End Class

Public Enum PlayerType
    Hitters
    Pitchers
    None
End Enum
