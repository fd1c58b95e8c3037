' Draws and erases ghost sprites on the shared MyGraphics surface. DrawGhost picks an image by
' ghost kind (1 uses Ghost1, 2 uses Ghost2), then by hit count and horizontal direction, while
' EraceGhost paints the same rectangle with BlankBrush. Both skip slots whose X equals CDefault.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Drawing ghost"

    ''' <summary>
    ''' Any Ghost value other than 1 or 2 draws nothing. Neither function sets a return value, so
    ''' both return Nothing.
    ''' </summary>
    Public Function DrawGhost(ByVal Ghost As Integer, ByVal Num As Integer)

        Select Case Ghost

            Case 1
                ' A slot with X equal to CDefault is skipped, and so is a killed ghost, which
                ' leaves whatever was last painted in its area.
                If Ghost1(Num).X <> CDefault Then
                    If Ghost1(Num).Killed = False Then
                        ' Hits chooses the image pair: 1, 2 and 3 map to the picGhost1, picGhost2
                        ' and picGhost3 images, and any other count draws nothing. A DirX that
                        ' matches neither CRightDir nor CLeftDir also draws nothing.
                        If Ghost1(Num).Hits = 1 Then
                            If Ghost1(Num).DirX = CRightDir Then
                                MyGraphics.DrawImage(picGhost1Right.Image, Ghost1(Num).X, Ghost1(Num).Y, Ghost1(Num).Width, Ghost1(Num).Height)
                            End If
                            If Ghost1(Num).DirX = CLeftDir Then
                                MyGraphics.DrawImage(picGhost1Left.Image, Ghost1(Num).X, Ghost1(Num).Y, Ghost1(Num).Width, Ghost1(Num).Height)
                            End If
                        End If
                        If Ghost1(Num).Hits = 2 Then
                            If Ghost1(Num).DirX = CRightDir Then
                                MyGraphics.DrawImage(picGhost2Right.Image, Ghost1(Num).X, Ghost1(Num).Y, Ghost1(Num).Width, Ghost1(Num).Height)
                            End If
                            If Ghost1(Num).DirX = CLeftDir Then
                                MyGraphics.DrawImage(picGhost2Left.Image, Ghost1(Num).X, Ghost1(Num).Y, Ghost1(Num).Width, Ghost1(Num).Height)
                            End If
                        End If
                        If Ghost1(Num).Hits = 3 Then
                            If Ghost1(Num).DirX = CRightDir Then
                                MyGraphics.DrawImage(picGhost3Right.Image, Ghost1(Num).X, Ghost1(Num).Y, Ghost1(Num).Width, Ghost1(Num).Height)
                            End If
                            If Ghost1(Num).DirX = CLeftDir Then
                                MyGraphics.DrawImage(picGhost3Left.Image, Ghost1(Num).X, Ghost1(Num).Y, Ghost1(Num).Width, Ghost1(Num).Height)
                            End If
                        End If
                    End If
                End If

            Case 2
                If Ghost2(Num).X <> CDefault Then
                    If Ghost2(Num).Killed = False Then
                        ' Kind 2 ignores Hits and always uses the picGhost4 pair.
                        If Ghost2(Num).DirX = CRightDir Then
                            MyGraphics.DrawImage(picGhost4Right.Image, Ghost2(Num).X, Ghost2(Num).Y, Ghost2(Num).Width, Ghost2(Num).Height)
                        End If
                        If Ghost2(Num).DirX = CLeftDir Then
                            MyGraphics.DrawImage(picGhost4Left.Image, Ghost2(Num).X, Ghost2(Num).Y, Ghost2(Num).Width, Ghost2(Num).Height)
                        End If
                    End If
                End If

        End Select

    End Function

#End Region

#Region "Earasing ghost"

    ''' <summary>
    ''' Takes Num before Ghost, the reverse of DrawGhost. It fills the ghost's current rectangle, so
    ''' it covers the drawn image only if X, Y, Width and Height are unchanged since drawing. Unlike
    ''' DrawGhost, it also blanks killed ghosts.
    ''' </summary>
    Public Function EraceGhost(ByVal Num As Integer, ByVal Ghost As Integer)

        Select Case Ghost

            Case 1
                If Ghost1(Num).X <> CDefault Then
                    MyGraphics.FillRectangle(BlankBrush, Ghost1(Num).X, Ghost1(Num).Y, Ghost1(Num).Width, Ghost1(Num).Height)
                End If

            Case 2
                If Ghost2(Num).X <> CDefault Then
                    MyGraphics.FillRectangle(BlankBrush, Ghost2(Num).X, Ghost2(Num).Y, Ghost2(Num).Width, Ghost2(Num).Height)
                End If

        End Select

    End Function

#End Region

End Class
