' Holds the game's shared state and helper routines: one Player, the game and frame objects, and
' parallel object arrays for terrain, dots, two ghost kinds and fruit. The arrays are laid out in
' blocks of CMaxObjPerFrame slots per frame and FramePLevel frames per level. GetFrameStartIndex
' finds where a block begins, SetEnd records where each kind's entries stop inside the block at
' FrameStart, and SetGhostDir aims every ghost at its target. Background music goes through the
' gscore10 audio object and sound effects through winmm PlaySound. HandleHiScore keeps a ranked
' table in two parallel text files.
Imports gscore10
Imports System.Runtime.InteropServices
Module Module1
    Public bgMusic As New gscore10.audio
    Public Pac As New Player
    Public Game As New GameProperty
    Public Frame As New BackGround.Frames
    ''' <summary>
    ''' Each array has upper bound CTotalObj, so indices 0 to 84000 are valid; element 0 also
    ''' carries the EndNum that SetEnd writes.
    ''' </summary>
    Public Terrain(CTotalObj) As TerrainProperty
    Public Dot(CTotalObj) As CollectObj.DotProperty
    Public Ghost1(CTotalObj) As BadGuys.Ghost1Property
    Public Ghost2(CTotalObj) As BadGuys.Ghost2Property
    Public Fruit(CTotalObj) As CollectObj.FruitProperty
    Public Const CTotalObj As Integer = 84000
    ''' <summary>
    ''' An X equal to CDefault marks an unused slot; SetEnd stops at the first such slot in a frame
    ''' block.
    ''' </summary>
    Public Const CDefault As Integer = 9999
    ''' <summary>
    ''' A level spans CMaxObjPerFrame * FramePLevel slots, which GetFrameStartIndex relies on.
    ''' </summary>
    Public Const CMaxObjPerFrame As Integer = 200

    'Sound Declaration
    Public Const SND_SYNC = &H0
    Public Const SND_ASYNC = &H1
    Public Const SND_FILENAME = &H20000
    Public Const SND_RESOURCE = &H40004
    Public CurLevel(20) As LevelProperty
    'Calling API (winmm.dll)
    Declare Auto Function PlaySound Lib "winmm.dll" ( _
    ByVal name As String, ByVal hmod As Integer, ByVal flags As Integer) _
    As Integer

    Public BrushColor As Brush
    Public MyGraphics As Graphics
    Public BlankBrush As Brush
    Public Const CX As Integer = 0
    Public Const CY As Integer = 1

    Public GameFile As String
    Public Const CRightDir As Integer = 1
    Public Const CLeftDir As Integer = 2
    Public Const CUpDir As Integer = 3
    Public Const CDownDir As Integer = 4
    Public Const CBlue As Integer = 1
    Public Const CDkBlue As Integer = 2
    Public Const CRed As Integer = 3
    Public Const CBrown As Integer = 4
    Public Const CWhite As Integer = 5
    Public Const CGreen As Integer = 6
    Public Const CBlack As Integer = 7
    Public Const CYellow As Integer = 8
    Public Const CCherry As Integer = 1
    Public Const CPear As Integer = 2
    Public Const CApple As Integer = 3
    Public Const CPineapple As Integer = 4
    Public TLevel As Integer
    Public TFrame As Integer
    ''' <summary>
    ''' GetFrameStartIndex reads FramePLevel and SetEnd reads FrameStart, so both must be set before
    ''' those routines are called.
    ''' </summary>
    Public FramePLevel As Integer
    Public FrameStart As Integer
    Public FrameEnd As Integer

    ''' <summary>
    ''' Level and Frame count from 1. Example: Level 2, Frame 3, FramePLevel 5 gives (3-1)*200 +
    ''' (2-1)*200*5 = 400 + 1000 = 1400.
    ''' </summary>
    Public Function GetFrameStartIndex(ByVal Level As Integer, ByVal Frame As Integer)
        Return (Frame - 1) * CMaxObjPerFrame + (Level - 1) * CMaxObjPerFrame * FramePLevel
    End Function

    ''' <summary>
    ''' When the inputs are equal, Num2 is returned, which holds the same value.
    ''' </summary>
    Public Function MinInt(ByVal Num1 As Integer, ByVal Num2 As Integer)
        If Num1 >= Num2 Then
            Return Num2
        Else
            Return Num1
        End If
    End Function

    Public Function MaxInt(ByVal num1 As Integer, ByVal num2 As Integer)
        If num1 >= num2 Then
            Return num1
        Else
            Return num2
        End If
    End Function

    ''' <summary>
    ''' Takes the first space-separated token into leftString and returns 1 while text remains, 0
    ''' for the last token, and -1 when only blanks or Nothing are left. Example: "12 34" gives
    ''' "12", leaves " 34" and returns 1; the next call trims to "34", returns 0 and sets
    ''' inputString to Nothing.
    ''' </summary>
    Public Function SplitString(ByRef inputString As String, ByRef leftString As String)
        Dim indexSpace As Integer
        Dim Length As Integer

        If inputString = Nothing Then Return -1
        inputString = inputString.Trim()
        ' A VB comparison of a String with Nothing also matches the empty string, so input made
        ' only of spaces stops here.
        If inputString = Nothing Then Return -1

        indexSpace = inputString.IndexOf(" ")
        Length = inputString.Length

        ' After Trim, IndexOf cannot return 0, so this branch means a space exists; the remainder
        ' keeps its leading space, which the next call's Trim removes.
        If indexSpace > 0 Then
            leftString = Left(inputString, indexSpace)
            inputString = inputString.Substring(indexSpace, Length - indexSpace)
            Return 1
        Else
            leftString = inputString
            inputString = Nothing
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Scans only the CMaxObjPerFrame slots from FrameStart and stores the first index whose X is
    ''' CDefault into element 0 of each array. A kind with no such slot keeps its previous EndNum.
    ''' Example: terrain in slots 400 to 411 and slot 412 at CDefault give Terrain(0).EndNum = 412.
    ''' </summary>
    Public Function SetEnd()
        Dim i As Integer

        Dim TerrainFlag As Integer
        Dim FruitFlag As Integer
        Dim Ghost1Flag As Integer
        Dim DotFlag As Integer
        Dim Ghost2Flag As Integer

        For i = FrameStart To FrameStart + CMaxObjPerFrame - 1
            If Terrain(i).X = CDefault And TerrainFlag = 0 Then
                Terrain(0).EndNum = i
                TerrainFlag = 1                'Only Want to find the first index
            End If
            If Ghost1(i).X = CDefault And Ghost1Flag = 0 Then
                Ghost1(0).EndNum = i
                Ghost1Flag = 1                 'Only Want to find the first index
            End If
            If Fruit(i).X = CDefault And FruitFlag = 0 Then
                Fruit(0).EndNum = i
                FruitFlag = 1                  'Only Want to find the first index
            End If
            If Dot(i).X = CDefault And DotFlag = 0 Then
                Dot(0).EndNum = i
                DotFlag = 1                   'Only Want to find the first index
            End If
            If Ghost2(i).X = CDefault And Ghost2Flag = 0 Then
                Ghost2(0).EndNum = i
                Ghost2Flag = 1
            End If
        Next
    End Function

    Public Function ABSINT(ByVal Num As Integer)
        If Num >= 0 Then
            Return Num
        Else
            Return Num * -1
        End If
    End Function

    ''' <summary>
    ''' Walks every Ghost1 slot, not just one frame, saving the current position as the move start
    ''' and pointing DirX and DirY toward MoveXEnd and MoveYEnd. An axis already at its end keeps
    ''' its old direction. Example: X 10 with MoveXEnd 50 sets CRightDir, and Y 80 with MoveYEnd 20
    ''' sets CUpDir.
    ''' </summary>
    Public Function SetGhostDir()
        Dim i As Integer
        For i = 0 To CTotalObj
            Ghost1(i).MoveXStart = Ghost1(i).X
            Ghost1(i).MoveYStart = Ghost1(i).Y
            If Ghost1(i).X < Ghost1(i).MoveXEnd Then
                Ghost1(i).DirX = CRightDir
            End If
            If Ghost1(i).X > Ghost1(i).MoveXEnd Then
                Ghost1(i).DirX = CLeftDir
            End If
            If Ghost1(i).Y > Ghost1(i).MoveYEnd Then
                Ghost1(i).DirY = CUpDir
            End If
            If Ghost1(i).Y < Ghost1(i).MoveYEnd Then
                Ghost1(i).DirY = CDownDir
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns early when the level's file is already loaded, so repeated calls for the same level
    ''' do not restart the track; an exception from assigning or playing becomes a message box.
    ''' </summary>
    Public Function playBGMusic(ByVal CurLevels As Integer)
        If bgMusic.audioFile = CurLevel(CurLevels).bgMusicFile Then
            Exit Function
        End If

        Try
            bgMusic.audioFile = CStr(CurLevel(CurLevels).bgMusicFile)
            bgMusic.audioPlay()
        Catch ex As Exception
            MsgBox("Cannot Find File!")
        End Try

    End Function
    ''' <summary>
    ''' SND_ASYNC makes PlaySound return at once while the sound plays, and SND_FILENAME makes
    ''' fileName a file path, so no module handle is needed.
    ''' </summary>
    Public Sub PlaySoundFile(ByVal fileName As String)
        PlaySound(fileName, 0, SND_ASYNC Or SND_FILENAME)
    End Sub

    ''' <summary>
    ''' One table row, pairing the line at the same position in the score file and the name file.
    ''' </summary>
    Public Structure HScore
        Public Name As String
        Public Score As Integer
    End Structure

    ''' <summary>
    ''' Loads up to NumOfEntries scores and names, places Score in descending order, asks for a name
    ''' if it placed, and rewrites both files. Example: NumOfEntries 3, scores 500, 300, 100 and
    ''' Score 400: it goes to index 1, 300 and 100 shift to 2 and 3, the count stays 3, and 500,
    ''' 400, 300 are written.
    ''' </summary>
    Public Function HandleHiScore(ByVal NumOfEntries As Integer, ByVal FileScore As String, _
    ByVal FileName As String, ByVal Score As Integer)

        Dim HiScoreData() As HScore
        Dim CurIndexHitting As Integer
        Dim CountEntries As Integer
        Dim i As Integer
        Dim InsertFlag As Integer
        Dim WriteStartIndex As Integer

        CountEntries = 0                    'Reset the CtrNum
        ' Upper bound NumOfEntries gives one spare slot, which takes the row pushed off a full
        ' table during the shift.
        ReDim HiScoreData(NumOfEntries)     'Initialize the Array Length
        CurIndexHitting = -1                'Initialize CurIndexHitting

        'Read Score From File
        Dim fsScore As New System.IO.FileStream(FileScore, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read, System.IO.FileShare.Read)
        ' OpenOrCreate lets a missing score file read as an empty table.
        Dim srScore As New System.IO.StreamReader(fsScore)

        While srScore.Peek() > -1
            ' Each line must convert with CInt, or the exception leaves this method.
            HiScoreData(CountEntries).Score = CInt(srScore.ReadLine())
            CountEntries = CountEntries + 1
            If CountEntries >= NumOfEntries Then
                Exit While
            End If
        End While

        srScore.Close()
        fsScore.Close()

        'Read Name From File
        Dim fsName As New System.IO.FileStream(FileName, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read, System.IO.FileShare.Read)
        Dim srName As New System.IO.StreamReader(fsName)

        WriteStartIndex = CountEntries          'Get the start index to write
        CountEntries = 0                        'Reset CountEntries Index to write into the structure
        ' Names fill slots from 0 whatever the score count; a shorter name file leaves later Name
        ' fields Nothing, which are written as empty lines.
        While srName.Peek() > -1
            HiScoreData(CountEntries).Name = srName.ReadLine()
            CountEntries = CountEntries + 1
            If CountEntries >= NumOfEntries Then
                Exit While
            End If
        End While

        srName.Close()
        fsName.Close()

        'Determine if the Score goes into the Hiscore
        'If the HighScore has no entries at all
        If WriteStartIndex = 0 Then
            HiScoreData(0).Score = Score
            CurIndexHitting = 0
            ' The count becomes 1, so the write loop outputs this single row.
            WriteStartIndex = 1

        Else                                'Is entering second+ entries
            InsertFlag = 0                  'Flag to determine if there is already an entry got point in

            'For every time comparison looking from start to end
            For CountEntries = 0 To WriteStartIndex - 1
                'First time hitting a score not more than the curr score
                If Score > HiScoreData(CountEntries).Score And InsertFlag = 0 Then

                    'Bump down the rest of the items one item
                    For i = WriteStartIndex - 1 To CountEntries Step -1
                        ' Copying from the last row upward moves each row before it is
                        ' overwritten; on a full table the last row lands in the spare slot, which
                        ' is never written.
                        HiScoreData(i + 1).Score = HiScoreData(i).Score
                        HiScoreData(i + 1).Name = HiScoreData(i).Name
                    Next

                    ' The test is strict, so a score equal to an existing one goes below it.
                    ' InsertFlag stops the loop from inserting again as it continues over the
                    ' shifted rows.
                    HiScoreData(CountEntries).Score = Score
                    CurIndexHitting = CountEntries
                    InsertFlag = -1
                End If
            Next

            'Writing at the tail
            If CurIndexHitting = -1 Then
                ' A score below every row joins only when there is room; on a full table it is
                ' dropped and no name is asked.
                If WriteStartIndex < NumOfEntries Then
                    HiScoreData(WriteStartIndex).Score = Score
                    CurIndexHitting = WriteStartIndex
                End If

            End If

            'Increment the number of entries in the hiScore; a full table drops its pushed-down row
            If CurIndexHitting <> -1 And WriteStartIndex < NumOfEntries Then
                WriteStartIndex = WriteStartIndex + 1
            End If
        End If

        'Write the Names into the Structure
        If Not CurIndexHitting = -1 Then

            'Write into the Name
            HiScoreData(CurIndexHitting).Name = InputBox("You have made it to the Hiscores! Please enter your name!", "Hiscores", , -1, -1)
        End If

        ' Create empties both files, so no line of the old table is left behind the new one.
        Dim fsScoreWrite As New System.IO.FileStream(FileScore, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.Read)
        ' Both files are rewritten even when nothing placed. Only WriteStartIndex rows are
        ' written, so name lines beyond the score count are dropped.
        Dim swScore As New System.IO.StreamWriter(fsScoreWrite)
        Dim fsNameWrite As New System.IO.FileStream(FileName, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.Read)
        Dim swName As New System.IO.StreamWriter(fsNameWrite)

        'Write  all the Name and Score to File
        For CountEntries = 0 To WriteStartIndex - 1
            ' Row i of each file stays paired because both writers advance together.
            swScore.WriteLine(HiScoreData(CountEntries).Score)
            swName.WriteLine(HiScoreData(CountEntries).Name)
        Next

        swScore.Close()
        fsScoreWrite.Close()
        swName.Close()
        fsNameWrite.Close()
    End Function

End Module
