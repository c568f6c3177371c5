' Runs a Farkle dice game for up to four players on one Windows form, drawing the board itself and
' keeping all game state in form fields; players may be human or computer. At load, options come
' from opt.txt and any game in progress from sav0.txt, and Exit in the menu writes the game back.
' A Roll press goes to RollDice, which scores the newly held dice through CalcHOLDDice, then to
' AnimateDice, which throws the rest and scores the throw with CalcDice; a zero throw leads to
' Farkle, otherwise passing may be allowed and PASS banks the points. Farkle and PASS both end in
' ResetDice, which moves the turn on and checks for the end of the game. Scoring rests on
' DiceScore, whose branches read intRollVals and share the bolAllDiceUsed flag with CalcDice, and
' computer turns run the same path from AIRoll, with AILogic choosing and AIHoldDice holding dice
' during scoring.
Imports System.IO
Public Class Form1

    ''' <summary>
    ''' Paths are built from the running assembly's location, so the save and options files are read
    ''' and written in the program's own folder.
    ''' </summary>
    Dim fullappname As String = System.Reflection.Assembly.GetExecutingAssembly.Location
    Dim fullappPath As String = System.IO.Path.GetDirectoryName(fullappname)
    ''' <summary>
    ''' sav0.txt holds the game in progress, written by ExitProgram and read by LoadSaveGame;
    ''' opt.txt holds the options, handled by SetSettings.
    ''' </summary>
    Dim SaveFile As String = fullappPath & "\sav0.txt"
    Dim OptFile As String = fullappPath & "\opt.txt"

    Dim ExtDice0 As Bitmap  'If found should be set as array position 0. Used as blank
    ''' <summary>
    ''' Only the value DEFAULT makes GetPicture read dice faces from embedded resources; any other
    ''' value is joined into a path under the skins folder, and a failed load there sets it back to
    ''' DEFAULT.
    ''' </summary>
    Dim skinPath As String = "DEFAULT"

    ''' <summary>
    ''' True until the first throw of a turn; while it is set, RollDice skips scoring held dice
    ''' because there are none yet.
    ''' </summary>
    Dim bolFirstRoll As Boolean
    ''' <summary>
    ''' Arrays declared (6) and (4) have slots 0 to 6 and 0 to 4, but the code uses only 1 to 6 for
    ''' dice and 1 to 4 for players. In bolRollD, True means the die is thrown on the next roll and
    ''' False means it is held.
    ''' </summary>
    Dim bolRollD(6) As Boolean
    ''' <summary>
    ''' Set by DiceScore when a six-dice combination scores, so that CalcDice stops checking smaller
    ''' combinations; CalcDice clears it again before returning.
    ''' </summary>
    Dim bolAllDiceUsed As Boolean = False
    ''' <summary>
    ''' bol3FarklePenalty decides whether SetFarklePenalty makes sc3Farkles -1000 or 0 and whether
    ''' the Farkles column is drawn; bolResetFarkleCount makes a banked pass clear the player's
    ''' farkle count.
    ''' </summary>
    Dim bol3FarklePenalty As Boolean
    Dim bolResetFarkleCount As Boolean
    ''' <summary>
    ''' Set by PASS once a player's banked score reaches scGameOver; from then on CheckGameOver
    ''' announces last turns and ends the game when the turn reaches a player at or above the
    ''' target.
    ''' </summary>
    Dim bolLastTurn As Boolean = False
    ''' <summary>
    ''' While True, ResetDice keeps intPlayerTurn instead of moving to the next player; RollDice
    ''' clears it on the first throw.
    ''' </summary>
    Dim bolNewGame As Boolean = True
    Dim bolGameOver As Boolean = False
    ''' <summary>
    ''' Computer-player flags by player number; they make the dice clicks ignored, AIHoldDice active
    ''' and PASS or Farkle start AIRoll for that player.
    ''' </summary>
    Dim bolCompPlayer(4) As Boolean
    ''' <summary>
    ''' Face value 1 to 6 of each die on the table. A 0 marks a die held in an earlier throw of this
    ''' turn, whose points are already in intTurnTotal, or a turn not yet thrown.
    ''' </summary>
    Dim intRollVals(6) As Integer
    Dim PlayerName(4) As String
    Dim intPlayerScores(4) As Integer
    Dim intPlayerFarkles(4) As Integer   'Farkle count for each player
    ''' <summary>
    ''' True once the player has banked at least scStartGame in one pass; until then PASS refuses
    ''' smaller turns and lblEntryNote is shown on their turn.
    ''' </summary>
    Dim bolPlayerEntry(4) As Boolean
    Dim intPlayerTurn As Integer = 1
    Dim intPlayers As Integer
    ''' <summary>
    ''' Score settings. For sc4ofaKind, sc5ofaKind and scSixOfAKind, a value under 10 multiplies the
    ''' three-of-a-kind score and a larger value is a flat score; 0 turns the four and five of a
    ''' kind checks off.
    ''' </summary>
    Dim scThreePair As Integer
    Dim scTwoTriples As Integer
    Dim scStraight As Integer
    Dim scThreeOnes As Integer
    Dim scStartGame As Integer
    Dim sc3Farkles As Integer
    Dim scGameOver As Integer
    Dim scSixOfAKind As Integer
    Dim sc4ofaKind As Integer
    Dim sc5ofaKind As Integer
    ''' <summary>
    ''' Points banked from held dice during the current turn, without the dice now showing; PASS
    ''' adds the current throw's score to it before banking.
    ''' </summary>
    Dim intTurnTotal As Integer

    ''' <summary>
    ''' Row color per player number, set only by SetPlayerColors; slot 0 is never used.
    ''' </summary>
    Dim colorP(4) As Color
    ''' <summary>
    ''' Kept as a field, unlike the other picture buttons, so that its visibility can follow
    ''' btnPass.Enabled wherever the pass state changes.
    ''' </summary>
    Dim passbtn As New PictureButton
    Dim GameBackColor As Color = Color.FromArgb(15, 67, 157)
    Dim DiceBackColor As Color = Color.Green
    Dim TurnBoxBackColor As Color = Color.FromArgb(204, 204, 255)
    Dim CurrPlayerColor As Color
    ''' <summary>
    ''' Width of each player's row in the score panel; the separator lines run 4 pixels further.
    ''' </summary>
    Dim xPanelLocation As Integer = 177
    ''' <summary>
    ''' Pause in seconds after each computer throw; AIRoll multiplies it by 1000 for Thread.Sleep.
    ''' </summary>
    Dim decAIDelay As Decimal

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each paint redraws the whole board through FormDesign, which draws with its own Graphics
    ''' from CreateGraphics rather than with e.Graphics.
    ''' </summary>
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        FormDesign()
    End Sub

    ''' <summary>
    ''' Draws the board in layers: background, title image, column headings, one 24-pixel row per
    ''' player, the dice panel outlined in the current player's color, the scores over the rows,
    ''' then the turn box. Later drawing covers earlier drawing, so the order of these calls
    ''' matters.
    ''' </summary>
    Private Sub FormDesign()
        Dim g As Graphics = Me.CreateGraphics()

        Dim BackColor As Brush = New SolidBrush(GameBackColor)
        Dim TextColor As Brush = New SolidBrush(Color.Black)
        Dim TextColorTitle As Brush = New SolidBrush(Color.FromArgb(192, 255, 255))
        Dim smlText As New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Dim smlTextTitle As New System.Drawing.Font("Arial", 6.75, FontStyle.Regular)
        Dim i As Integer
        Dim newBlack As New Pen(Color.Black)
        Dim yTop As Integer

        ' Row i starts at yTop + 24 * i, so player 1's row is at y 48 and the headings at y 36;
        ' DrawScores uses the same formula, so the numbers line up with the names.
        yTop = 24
        Dim xName As Integer = 30    'Offset from left for player name

        'Draw background to form except for menu and buttons
        g.FillRectangle(BackColor, 0, 0, Me.Width, Me.Height)
        ' The title image is loaded again from resources on every paint.
        pbxTitle.Image = LoadResourceImage("Title.bmp")
        g.DrawString("Scores", smlTextTitle, TextColorTitle, 100, yTop + 12)
        ' The Farkles heading appears only with the penalty option on, matching DrawScores, which
        ' draws the counts under the same condition.
        If bol3FarklePenalty Then
            g.DrawString("Farkles", smlTextTitle, TextColorTitle, 155, yTop + 12)
        End If
        For i = 1 To intPlayers
            Dim PlayerBrush As Brush
            PlayerBrush = New SolidBrush(colorP(i))
            'Paint background for Player name and scores
            g.FillRectangle(PlayerBrush, 5, yTop + 24 * i, xPanelLocation, 24)
            g.DrawLine(newBlack, 5, yTop + 24 * i, xPanelLocation + 4, yTop + 24 * i)   'Add lines between players
            g.DrawString(PlayerName(i), smlText, TextColor, xName, yTop + 5 + 24 * i)  ' Draw name
            PlayerBrush.Dispose()
        Next
        ' After the loop i is intPlayers + 1, so this draws the line under the last row; with two
        ' players it lands at y 24 + 72 = 96.
        g.DrawLine(newBlack, 5, yTop + 24 * i, xPanelLocation + 4, yTop + 24 * i)   'Add lines between players

        ' yDP is passed as the panel's width and xDP as its height, so the dice panel is 48 pixels
        ' wide and 242 tall, at (186, 34) with a 12-pixel corner radius.
        Dim xDP As Integer = 242    ' Location of Dice panel, PLAYER, X, & Y value
        Dim yDP As Integer = 48     ' Location of Dice panel, PLAYER, X, & Y value


        'Draw Dice Panel outline.  186 = Distance from Form1 left to Panel outline.
        DrawDicePanelOutline(186, 34, 12, yDP, xDP, 4, CurrPlayerColor, GameBackColor)


        'Draw Dice Panel background
        DrawDicePanel(186, 34, 12, yDP, xDP, DiceBackColor, GameBackColor)

        ' Scores are drawn after the rows and panels so that they sit on top of the row colors.
        DrawScores()

        ' The turn box is 168 by 80 at (10, 152) with 3-pixel corners and a 3-pixel black rim.
        DrawTurnBox(10, 152, 3, 168, 80, 3, TurnBoxBackColor, Color.Black)
        g.Dispose()
        BackColor.Dispose() : TextColor.Dispose() : TextColorTitle.Dispose() : smlText.Dispose() : smlTextTitle.Dispose() : newBlack.Dispose()
    End Sub

    ''' <summary>
    ''' Writes each player's score at x 100 and, with the penalty option on, the farkle count at x
    ''' 165, on the same rows FormDesign paints; the integers convert to text implicitly.
    ''' </summary>
    Private Sub DrawScores()
        Dim smlText As New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Dim TextColor As Brush = New SolidBrush(Color.Black)
        Dim i As Integer
        Dim yTop As Integer = 24
        Dim g As Graphics = Me.CreateGraphics

        For i = 1 To intPlayers
            g.DrawString(intPlayerScores(i), smlText, TextColor, 100, yTop + 5 + 24 * i)
            If bol3FarklePenalty Then
                g.DrawString(intPlayerFarkles(i), smlText, TextColor, 165, yTop + 5 + 24 * i)
            End If
        Next
        g.Dispose()
        smlText.Dispose() : TextColor.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same two steps as the dice panel: the outline fill first, then the inner fill inset
    ''' by LineSize, which leaves a LineSize-wide rim in LineColor. pnlRollVals takes the box's
    ''' color so it blends into it.
    ''' </summary>
    Private Sub DrawTurnBox(ByVal x As Integer, ByVal y As Integer, ByVal r As Integer, ByVal w As Integer, ByVal h As Integer, ByVal LineSize As Integer, ByVal BackColor As Color, ByVal LineColor As Color)
        DrawDicePanelOutline(x, y, r, w, h, LineSize, LineColor, GameBackColor)
        DrawDicePanel(x, y, r, w, h, BackColor, GameBackColor)
        pnlRollVals.BackColor = BackColor
        pnlRollVals.Visible = True
    End Sub

    ''' <summary>
    ''' Draws three white circles 14 pixels across, 12 pixels apart from x 190 at y 248, so they
    ''' overlap, then a black ring 10 pixels across inset 2 pixels in each.
    ''' </summary>
    Private Sub DrawRolls(ByVal RollCount As Integer)
        Dim i As Integer
        Dim BKBrush As Brush
        Dim DieBrush As Brush
        Dim OuterBrush As Brush
        Dim RedBrush As Brush
        Dim g As Graphics = Me.CreateGraphics

        BKBrush = New SolidBrush(GameBackColor)
        DieBrush = New SolidBrush(Color.White)
        OuterBrush = New SolidBrush(Color.Black)
        RedBrush = New SolidBrush(Color.Red)

        Dim newRed As New Pen(Color.Red)
        Dim newBlack As New Pen(Color.Black)
        Dim DieSpacing As Integer

        'Draw Score Panel and outline for spaces allocated
        '(6dice x 12pxWide)
        DieSpacing = 12
        '3 Filled dice circles = 14 x 14 diameter
        For i = 0 To 2
            'Die color, width, height, location
            g.FillEllipse(DieBrush, 190 + i * DieSpacing, 248, 14, 14)
        Next

        'D1 = needs to start drawing +1 px away from outerdie + 1 line width 
        ' Die color, width, height, locaiton
        For i = 0 To 2
            g.DrawEllipse(newBlack, 190 + 2 + i * DieSpacing, 250, 10, 10)
        Next


    End Sub

    ''' <summary>
    ''' Fills a rounded rectangle out of plain shapes: a center rectangle inset by r, four strips
    ''' along the edges and a circle of diameter 2r in each corner. Example with x 186, w 48 and r
    ''' 12: x_Right is 234, and the top-right circle starts at 234 - 24 - 1 = 209.
    ''' </summary>
    Private Sub DrawDicePanel(ByVal x As Integer, ByVal y As Integer, ByVal r As Integer, ByVal w As Integer, ByVal h As Integer, ByVal BKcolor As Color, ByVal Filletcolor As Color)
        Dim x_Right As Integer
        Dim y_Bottom As Integer
        Dim g As Graphics = Me.CreateGraphics

        x_Right = x + w
        y_Bottom = y + h

        Dim BackColor As New SolidBrush(BKcolor)

        'Draw background paint rec (x,y,w,h)
        'Draws background paint.  Offset 2 pixels given.
        g.FillRectangle(BackColor, x + r, y + r, w - (2 * r), h - (2 * r))

        'Draw top(x,y,w,h)
        'Draws top background.  Offset by rounding (r), 2 pixels for outline.
        g.FillRectangle(BackColor, x + r, y, w - (2 * r), r)

        'Draw bottom, x(offset by a rounding), y(offset y bottom - the rounding).
        ' Width(the width of the panel less two rounding values), Tall of the rounding(r)
        g.FillRectangle(BackColor, x + r, y_Bottom - r, w - (2 * r), r)

        'Draw left
        g.FillRectangle(BackColor, x, y + r, r, h - (2 * r))

        'Draw right
        g.FillRectangle(BackColor, x_Right - r, y + r, r, h - (2 * r))


        'Draw corners (BackColor, x, y, w, h)
        g.FillEllipse(BackColor, x, y, 2 * r, 2 * r)  'Top Left
        ' The right and bottom corner circles are moved one pixel in, so they end one pixel short
        ' of x_Right and y_Bottom.
        g.FillEllipse(BackColor, x_Right - (2 * r) - 1, y, 2 * r, 2 * r)  'Top Right
        g.FillEllipse(BackColor, x, y_Bottom - (2 * r) - 1, 2 * r, 2 * r)  'Bottom Left
        g.FillEllipse(BackColor, x_Right - (2 * r) - 1, y_Bottom - (2 * r) - 1, 2 * r, 2 * r)   'Bottom Right
        g.Dispose() : BackColor.Dispose()
    End Sub

    ''' <summary>
    ''' Rounds one corner of a filled box. It paints the r by r corner square in Filletcolor, then a
    ''' circle of diameter 2r in BKcolor over it, so only the part of the square outside the circle
    ''' keeps Filletcolor. cx, cy is the outer corner point, so right and bottom corners step back
    ''' by r for the square and 2r + 1 for the circle. Corner codes are compared in upper case, and
    ''' an unknown code draws nothing.
    ''' </summary>
    Private Sub DrawFillet(ByVal Corner As String, ByVal cx As Integer, ByVal cy As Integer, ByVal r As Integer, ByVal BKcolor As Color, ByVal Filletcolor As Color)
        Dim x As Integer
        Dim xc As Integer
        Dim y As Integer
        Dim yc As Integer
        Dim g As Graphics

        ' corner = tl,tr,bl,br  cx,cy = upper left cordinate  r is the size of the sides (determines how
        ' big n the circle around the outside is

        'Determine the drawing area coordinates
        If UCase(Corner) = "TL" Then
            'Top left corner
            x = cx
            xc = cx
            y = cy
            yc = cy
        ElseIf UCase(Corner) = "TR" Then
            'Top Right corner
            x = cx - r
            xc = (cx - (2 * r) - 1)
            y = cy
            yc = cy
        ElseIf UCase(Corner) = "BL" Then
            'Bottom Left corner
            x = cx
            xc = cx
            y = cy - r
            yc = cy - (2 * r) - 1
        ElseIf UCase(Corner) = "BR" Then
            'Bottom Right corner
            x = cx - r
            xc = (cx - (2 * r) - 1)
            y = cy - r
            yc = (cy - (2 * r) - 1)
        Else
            'Unknown corner specified,
            Exit Sub
        End If

        'Draw fillets in specifiec CORNER
        g = Me.CreateGraphics
        Dim newBrush As Brush = New SolidBrush(Filletcolor)  'draw outline
        Dim newBackBrush As Brush = New SolidBrush(BKcolor)  'semi circle in the background with


        'Draw foreground rectangle.  Offset around to match the specified circle. 
        g.FillRectangle(newBrush, x, y, r, r)

        'Draw background circle - COLOR, LOCATION X,LOCATION Y, 2 xR  2 xR 
        g.FillEllipse(newBackBrush, xc, yc, (2 * r), (2 * r))
        g.Dispose()
        newBrush.Dispose() : newBackBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Grows the box by LineSize on every side and the radius by the same amount, fills that larger
    ''' box in BKcolor, then rounds its corners with DrawFillet; the DrawDicePanel call made
    ''' afterwards covers all but the LineSize-wide rim. For the dice panel call the outer box is at
    ''' (182, 30), 56 by 250, with radius 16.
    ''' </summary>
    Private Sub DrawDicePanelOutline(ByVal xIn As Integer, ByVal yIn As Integer, ByVal rIn As Integer, ByVal wIn As Integer, ByVal hIn As Integer, ByVal LineSize As Integer, ByVal BKcolor As Color, ByVal Filletcolor As Color)
        Dim x_Right As Integer
        Dim y_Bottom As Integer
        Dim g As Graphics = Me.CreateGraphics
        Dim x As Integer = xIn - LineSize
        Dim y As Integer = yIn - LineSize
        Dim h As Integer
        Dim r As Integer
        Dim w As Integer

        r = rIn + LineSize
        w = wIn + (LineSize * 2)
        h = hIn + (LineSize * 2)

        x_Right = x + w
        y_Bottom = y + h

        Dim BackColor As New SolidBrush(BKcolor)

        'Draw background paint rec (x,y,w,h)
        g.FillRectangle(BackColor, x, y, w, h)
        DrawFillet("bl", x, y_Bottom, r, BKcolor, Filletcolor)   'Draw bottom left
        DrawFillet("br", x_Right, y_Bottom, r, BKcolor, Filletcolor)   'Draw bottom right
        DrawFillet("tr", x_Right, y, r, BKcolor, Filletcolor)   'Draw top right
        DrawFillet("tl", x, y, r, BKcolor, Filletcolor)   'Draw top left
        g.Dispose() : BackColor.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces a designer Button with a PictureButton on the same bounds. The up and down images
    ''' are embedded resources named ButtonName plus Up.gif or Dn.gif, the given handler is
    ''' attached, and the original is hidden. The new control is not kept in a field, so later
    ''' Enabled changes on the hidden original do not show on screen.
    ''' </summary>
    Private Sub MakeButton(ByVal btn As Button, ByVal ButtonName As String, ByVal ShowBtnTxt As Boolean, ByVal btnClick As System.EventHandler)
        Dim pbtn As New PictureButton
        Dim btnDown As String
        Dim btnUp As String

        pbtn.Parent = Me
        pbtn.Bounds = New Rectangle(btn.Left, btn.Top, btn.Width, btn.Height)
        pbtn.ForeColor = Color.DarkRed
        btnUp = ButtonName & "Up.gif"
        btnDown = ButtonName & "Dn.gif"
        pbtn.BackgroundImage = LoadResourceImage(btnUp)
        pbtn.PressedImage = LoadResourceImage(btnDown)

        If ShowBtnTxt Then
            pbtn.Text = btn.Text
        Else
            pbtn.Text = ""
        End If
        AddHandler pbtn.Click, btnClick

        ' Finish
        pbtn.BringToFront()
        btn.Hide()
    End Sub
    ''' <summary>
    ''' Works like MakeButton but on the passbtn field, so that EnablePassButton, PASS and ResetDice
    ''' can hide and show it. Each call adds another Click handler to the same control.
    ''' </summary>
    Private Sub MakePassButton(ByVal btn As Button, ByVal ButtonName As String, ByVal ShowBtnTxt As Boolean, ByVal btnClick As System.EventHandler)
        Dim btnDown As String
        Dim btnUp As String

        passbtn.Parent = Me
        passbtn.Bounds = New Rectangle(btn.Left, btn.Top, btn.Width, btn.Height)
        passbtn.ForeColor = Color.DarkRed
        btnUp = ButtonName & "Up.gif"
        btnDown = ButtonName & "Dn.gif"
        passbtn.BackgroundImage = LoadResourceImage(btnUp)
        passbtn.PressedImage = LoadResourceImage(btnDown)

        If ShowBtnTxt Then
            passbtn.Text = btn.text
        Else
            passbtn.Text = ""
        End If
        AddHandler passbtn.Click, btnClick

        ' Finish
        passbtn.BringToFront()
        btn.Hide()
    End Sub

    ''' <summary>
    ''' Covers btn with a white-text picture button using the fixed menu images, wired to
    ''' btnMenu_Click so it opens the context menu.
    ''' </summary>
    Private Sub MakeMenuButton(ByVal btn As Button)
        Dim pbtn As New PictureButton()
        pbtn.Parent = Me
        pbtn.Bounds = New Rectangle(btn.Left, btn.Top, btn.Width, btn.Height)
        pbtn.ForeColor = Color.White
        pbtn.BackgroundImage = LoadResourceImage("menub.bmp")
        pbtn.BackgroundImage = LoadResourceImage("menu.bmp")
        AddHandler pbtn.Click, AddressOf btnMenu_Click

        ' Finish
        btn.Hide()
    End Sub


    ''' <summary>
    ''' Returns a new width by height bitmap: GameBackColor background, a circle in the given color
    ''' inset 3 pixels on each side, and a dark gray outline on the same bounds. The caller owns the
    ''' bitmap.
    ''' </summary>
    Public Function MakeCircleBitmap(ByVal color As Color, ByVal width As Integer, ByVal height As Integer) As Bitmap
        ' Make blank bitmap
        Dim bmp As Bitmap = New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        ' Paint bitmap with background color
        g.FillRectangle(New SolidBrush(GameBackColor), 0, 0, bmp.Width, bmp.Height)

        ' Draw circle
        g.FillEllipse(New SolidBrush(color), 3, 3, bmp.Width - 6, bmp.Height - 6)
        g.DrawEllipse(New Pen(Color.DarkGray), 3, 3, width - 6, height - 6)

        ' Finish
        g.Dispose()
        Return bmp
    End Function

    ''' <summary>
    ''' Builds a MENU tab: the bitmap is filled with the given color, then rectangles and circles
    ''' sized from xMenuSize (9) in GameBackColor reshape its right and lower-right edges, and the
    ''' word is drawn in white bold Arial at (7, 0).
    ''' </summary>
    Public Function MakeCornerBitmap(ByVal color As Color, ByVal width As Integer, ByVal height As Integer) As Bitmap
        ' Make blank bitmap
        Dim bmp As Bitmap = New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim xMenuSize As Integer
        Dim buttonFont As Font
        ' Paint bitmap with background color
        g.FillRectangle(New SolidBrush(color), 0, 0, bmp.Width, bmp.Height)

        xMenuSize = 9
        buttonFont = New System.Drawing.Font("Arial", 9, FontStyle.Bold)

        ' Draw Round Square 
        g.FillRectangle(New SolidBrush(GameBackColor), bmp.Width - xMenuSize, xMenuSize, xMenuSize, bmp.Height - xMenuSize)
        g.FillEllipse(New SolidBrush(GameBackColor), bmp.Width - xMenuSize, 0, 2 * xMenuSize, 2 * xMenuSize)
        g.FillRectangle(New SolidBrush(GameBackColor), bmp.Width - 2 * xMenuSize, bmp.Height - xMenuSize, xMenuSize, xMenuSize)
        g.FillEllipse(New SolidBrush(color), bmp.Width - 3 * xMenuSize - 1, bmp.Height - 2 * xMenuSize - 1, 2 * xMenuSize, 2 * xMenuSize)
        g.DrawString("MENU", buttonFont, New SolidBrush(Color.White), 7, 0)
        ' Finish
        g.Dispose()
        Return bmp
    End Function

    ' Loads an image from a resource in the compiled dll or exe.
    Private Function LoadImageFromResource(ByVal Number As Integer) As Image
        ' Dice images are embedded under the Farkle prefix as dice0.gif, dice1.gif and so on.
        ' DiceImage and GetPicture ask for faces 1 to 6 for held dice and 11 to 16 for dice still
        ' to throw, with 0 and 10 used for a die with no value.
        Dim strfilename As String = "Farkle.dice" & Number & ".gif"
        Dim img As Image = Nothing
        Dim s As Stream = Nothing

        Try
            s = Me.GetType.Assembly.GetManifestResourceStream(strfilename)
            img = New Bitmap(s)
        Catch ex As Exception
            ' On any failure the message is shown and Nothing is returned, so a picture box given
            ' the result shows no image.
            MessageBox.Show(ex.Message)
        Finally
            ' GetManifestResourceStream gives Nothing for an unknown name, so the close is
            ' guarded. The bitmap reads from the stream while it lives, so it is closed only on
            ' failure.
            If Not (s Is Nothing) And img Is Nothing Then
                s.Close()
            End If
        End Try

        Return img
    End Function

    ''' <summary>
    ''' Same loading pattern for any embedded image; FileName is appended to the Farkle. prefix, as
    ''' with Title.bmp or btnLUp.gif.
    ''' </summary>
    Private Function LoadResourceImage(ByVal FileName As String) As Image
        Dim strfilename As String = "Farkle." & FileName
        Dim img As Image = Nothing
        Dim s As Stream = Nothing

        Try
            s = Me.GetType.Assembly.GetManifestResourceStream(strfilename)
            img = New Bitmap(s)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The bitmap reads from the stream while it lives, so it is closed only on failure.
            If Not (s Is Nothing) And img Is Nothing Then
                s.Close()
            End If
        End Try

        Return img
    End Function

    Private Sub FullForm()
        'Executed to show form is full screen and disabling menu bar and borders.
        WindowState = FormWindowState.Maximized
        ' With no border, no control box and no main menu, the window has no caption controls; the
        ' context menu's Exit leads to ExitProgram, which saves the game before closing.
        FormBorderStyle = FormBorderStyle.None
        ControlBox = False
        Menu = Nothing
    End Sub

    ''' <summary>
    ''' Builds the picture buttons, finds an external blank die and goes full screen, then reads the
    ''' options before loading the save. That order matters: NewGame and ResetDice wrap the turn at
    ''' intPlayers and SetSaveGame reads the penalty option. If the options file fails to read,
    ''' SetDefaults fills in two human players and the default scores.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Add Picture buttons
        MakeButton(btnRoll, "btnL", True, AddressOf btnRoll_Click)
        MakePassButton(btnPass, "btnL", True, AddressOf btnPass_Click)
        MakeButton(btnMenu, "btnS", True, AddressOf btnMenu_Click)

        ' Looked up once: a dice0.gif beside the program replaces the embedded blank die for every
        ' later GetPicture(0).
        ExtDice0 = CheckExtDice0()
        FullForm()

        pnlWarning.BackColor = GameBackColor
        SetPlayerColors()
        pnlRollVals.BackColor = GameBackColor
        pnlScoreValues.BackColor = GameBackColor
        pnlAIText.BackColor = TurnBoxBackColor
        lblAIText.ForeColor = GameBackColor

        'Set players, name, saved game, & score settings
        If Not SetSettings("Read") Then
            SetDefaults()
        End If

        'Load saved game
        If Not LoadSaveGame() Then 'Start New Game
            ' With no usable save file a fresh game starts and FormInit seeds the random generator
            ' and sets the penalty. ResetDice runs in both calls, and the second run keeps player
            ' 1 because bolNewGame is still True.
            NewGame()
            FormInit()
        Else    'Set Form if Disabled Buttons or other settings not correct
            ' A restored game keeps its saved turn, scores and dice, and SetSaveGame rebuilds the
            ' screen from them.
            SetSaveGame()
        End If
        ' Set here and again in SetOptions, so the note always shows the current entry threshold.
        lblEntryNote.Text = scStartGame & " points needed to enter game."
        SetRollValuesPanel()
    End Sub

    ''' <summary>
    ''' Rebuilds the screen after LoadSaveGame: it disables play if the saved game was over, seeds
    ''' the generator, applies colors and the penalty, marks whose turn it is and redraws the dice.
    ''' </summary>
    Private Sub SetSaveGame()
        If bolGameOver = True Then
            btnRoll.Enabled = False
            btnPass.Enabled = False
            passbtn.Visible = False
        End If
        ' Randomize seeds Rnd from the system timer, so each run throws different dice.
        Randomize()
        SetPlayerColors()
        SetFarklePenalty()
        ShowTurn()
        ' Every die gets its image for value + 10, the to-throw style; dice held earlier in the
        ' turn have value 0 and show image 10.
        pbxD1.Image = GetPicture(intRollVals(1) + 10)
        pbxD2.Image = GetPicture(intRollVals(2) + 10)
        pbxD3.Image = GetPicture(intRollVals(3) + 10)
        pbxD4.Image = GetPicture(intRollVals(4) + 10)
        pbxD5.Image = GetPicture(intRollVals(5) + 10)
        pbxD6.Image = GetPicture(intRollVals(6) + 10)
        SetDiceBackGroundColor()
    End Sub

    ''' <summary>
    ''' Used when opt.txt cannot be read: four human players named Player 1 to Player 4, two of them
    ''' playing, and the default scoring.
    ''' </summary>
    Private Sub SetDefaults()
        Dim i As Integer
        For i = 1 To 4
            bolCompPlayer(i) = False
            PlayerName(i) = "Player " & i
        Next
        intPlayers = 2
        SetScoreDefaults()
    End Sub

    ''' <summary>
    ''' Defaults for every option; the three of-a-kind settings below are multipliers because they
    ''' are under 10.
    ''' </summary>
    Private Sub SetScoreDefaults()
        decAIDelay = 1
        bol3FarklePenalty = True
        bolResetFarkleCount = True
        scThreePair = 1000
        scTwoTriples = 2000
        scStraight = 1500
        scThreeOnes = 1000
        scStartGame = 500
        sc3Farkles = -1000
        scGameOver = 10000
        ' Examples: four 2s give 2 * 100 * 2 = 400, five ones give scThreeOnes * 4 = 4000, and six
        ' 3s give 3 * 100 * 8 = 2400.
        scSixOfAKind = 8
        sc4ofaKind = 2
        sc5ofaKind = 4
    End Sub

    ''' <summary>
    ''' Starts the first game after NewGame: it seeds Rnd, sets sc3Farkles from the option and
    ''' clears the dice.
    ''' </summary>
    Private Sub FormInit()
        Randomize()
        SetFarklePenalty()
        ResetDice()
    End Sub

    ''' <summary>
    ''' sc3Farkles is always rederived here from bol3FarklePenalty, so the value read from opt.txt
    ''' is replaced whenever this runs.
    ''' </summary>
    Private Sub SetFarklePenalty()
        If bol3FarklePenalty = False Then
            sc3Farkles = 0
        Else
            sc3Farkles = -1000
        End If
    End Sub

    ''' <summary>
    ''' Fixed colors for players 1 to 4; FormDesign paints each row in its player's color.
    ''' </summary>
    Private Sub SetPlayerColors()
        'Set Player Colors
        colorP(1) = Color.DarkOrchid
        colorP(2) = Color.MediumSlateBlue
        colorP(3) = Color.FromArgb(255, 255, 128)
        colorP(4) = Color.FromArgb(235, 155, 29)
    End Sub
    ''' <summary>
    ''' Only the field changes; the dice panel outline takes the new color at the next Paint.
    ''' </summary>
    Private Sub SetDiceBackGroundColor()
        'Set dice panel outline color to the current player's color
        CurrPlayerColor = colorP(intPlayerTurn)
    End Sub


    ''' <summary>
    ''' Clears all four player slots whatever intPlayers is. Setting bolNewGame before ResetDice
    ''' keeps player 1 as the first to play; the score rows are repainted at the next Paint.
    ''' </summary>
    Private Sub NewGame()
        Dim i As Integer

        For i = 1 To 4
            intPlayerScores(i) = 0
            intPlayerFarkles(i) = 0
            bolPlayerEntry(i) = False

        Next
        bolNewGame = True
        bolAllDiceUsed = False
        bolLastTurn = False
        bolGameOver = False
        intPlayerTurn = 1
        lblEntryNote.Visible = True
        ResetDice()
        SetRollValuesPanel()
    End Sub

    ''' <summary>
    ''' Ends a turn or starts a game. It clears the dice and the turn labels, marks all six dice to
    ''' throw, blanks their images, then moves intPlayerTurn to the next player unless bolNewGame is
    ''' set, wrapping after intPlayers. No other method steps the turn forward, and this one
    ''' finishes by checking for game over on the player now up.
    ''' </summary>
    Private Sub ResetDice()
        btnRoll.Enabled = True
        'Reset values of dice and bought of dice to zero
        'reset total values to zero
        For i As Integer = 1 To 6
            intRollVals(i) = 0
            bolRollD(i) = True
        Next
        intTurnTotal = 0
        lblTurnTotal.Text = "0"
        lblRollValue.Text = "0"
        lblPassValue.Text = "0"
        pbxD1.Image = GetPicture(0)
        pbxD2.Image = GetPicture(0)
        pbxD3.Image = GetPicture(0)
        pbxD4.Image = GetPicture(0)
        pbxD5.Image = GetPicture(0)
        pbxD6.Image = GetPicture(0)
        ' Lets the blank dice paint before any message box or computer turn that follows.
        Application.DoEvents()
        bolFirstRoll = True
        btnRoll.Focus()
        btnPass.Enabled = False
        passbtn.Visible = False
        ' Example with three players: after player 3's turn intPlayerTurn becomes 4, which wraps
        ' to 1 below.
        If bolNewGame = False Then
            intPlayerTurn = intPlayerTurn + 1
        End If
        If intPlayerTurn > intPlayers Then
            intPlayerTurn = 1
        End If
        ShowTurn()
        ' The check runs for the player now up, which is how the end of the last round is
        ' detected.
        If CheckGameOver() Then GameOver()
    End Sub

    ''' <summary>
    ''' Shows only the current player's turn marker, updates the outline color field and shows the
    ''' entry note while that player has not yet entered.
    ''' </summary>
    Private Sub ShowTurn()
        If intPlayerTurn = 1 Then
            pbxP1.Visible = True
        Else
            pbxP1.Visible = False
        End If
        If intPlayerTurn = 2 Then
            pbxP2.Visible = True
        Else
            pbxP2.Visible = False
        End If
        If intPlayerTurn = 3 Then
            pbxP3.Visible = True
        Else
            pbxP3.Visible = False
        End If
        If intPlayerTurn = 4 Then
            pbxP4.Visible = True
        Else
            pbxP4.Visible = False
        End If

        SetDiceBackGroundColor()
        lblEntryNote.Visible = Not bolPlayerEntry(intPlayerTurn)
    End Sub

    ''' <summary>
    ''' Fills the roll chart from the current settings; the of-a-kind multipliers appear in short
    ''' form, such as 8*3X's, and flat values as the number.
    ''' </summary>
    Private Sub SetRollValuesPanel()
        lblV1.Text = scThreeOnes
        lbl4x.Text = strBookMultiplier(sc4ofaKind, True)
        lbl5x.Text = strBookMultiplier(sc5ofaKind, True)
        lbl6x.Text = strBookMultiplier(scSixOfAKind, True)
        lblStr.Text = scStraight
        lbl3pr.Text = scThreePair
        lbl2trip.Text = scTwoTriples
    End Sub

    ''' <summary>
    ''' Runs after ResetDice has moved the turn. A True here means the player now up already has
    ''' scGameOver or more, so the round that followed the first player to reach the target is
    ''' complete.
    ''' </summary>
    Private Function CheckGameOver() As Boolean
        'Check previous state to see if last turn.  If last turn, check if gameover
        ' return true if gameover otherwise false.
        Dim msg As String

        ' Example with two players: player 1 passes to 10000, so bolLastTurn is set and player 2
        ' gets the last-turn message; when player 2's turn ends the turn returns to player 1 and
        ' the game ends.
        If bolLastTurn = True And intPlayerScores(intPlayerTurn) >= scGameOver Then
            Return True
        ElseIf bolLastTurn Then
            If bolCompPlayer(intPlayerTurn) Then
                msg = "Computer " & PlayerName(intPlayerTurn) & " last turn!" & ControlChars.CrLf & "It is going for it!"
            Else
                msg = "Last turn " & PlayerName(intPlayerTurn) & "!" & ControlChars.CrLf & "Make this one count!"
            End If
            gMsgBox(msg, gMsgStyle.Information)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Copies scores 1 to 4 into a six-slot array whose two extra slots stay 0, sorts it, and takes
    ''' the last element as the top score.
    ''' </summary>
    Private Sub GameOver()
        Dim sortScore(intPlayerScores.Length) As Integer
        Dim i As Integer
        Dim intHighScore As Integer
        Dim strWinner As String
        For i = 1 To 4
            sortScore(i) = intPlayerScores(i)
        Next
        Array.Sort(sortScore)

        'Read player score array, compare highest score to each player score.
        intHighScore = sortScore.GetValue(sortScore.GetUpperBound(0))

        ' The loop runs to 4 and keeps the last match, so on a tie the player with the higher
        ' number is named the winner.
        For i = 1 To 4
            If intHighScore = intPlayerScores(i) Then
                strWinner = PlayerName(i)

            End If
        Next
        gMsgBox(strWinner & " is the WINNER!", gMsgStyle.Winner)
        ' bolGameOver makes RollDice return at once and is saved by ExitProgram, so a finished
        ' game reloads as finished.
        btnRoll.Enabled = False
        bolGameOver = True
    End Sub

    ''' <summary>
    ''' WriteRead picks the direction, and any other value returns False. Writing replaces opt.txt
    ''' with five comma-separated lines: four names, four computer flags, player count and penalty
    ''' flag, ten score values, then the farkle-reset flag and the AI delay. Reading parses the same
    ''' lines in the same order and returns True only if the file exists and the first four lines
    ''' convert.
    ''' </summary>
    Private Function SetSettings(ByVal WriteRead As String) As Boolean
        ' Write or read the options file
        Dim i As Integer
        Dim msg As String
        Select Case WriteRead
            Case "Write"
                'Erase Current File
                If File.Exists(OptFile) Then File.Delete(OptFile)

                'Write to Current File
                For i = 1 To 4
                    ' Every value is followed by a comma, so each line ends with one and Split
                    ' yields an extra empty item that Read never looks at.
                    msg = msg & PlayerName(i) & ","
                Next
                Try
                    ' File.AppendText creates the file, since any old one was deleted above.
                    Dim sW As StreamWriter = File.AppendText(OptFile)
                    sW.WriteLine(msg)
                    msg = ""
                    For i = 1 To 4
                        msg = msg & bolCompPlayer(i) & ","
                    Next
                    sW.WriteLine(msg)
                    msg = ""
                    ' Line three holds the player count and the penalty flag.
                    msg = intPlayers & "," & bol3FarklePenalty
                    sW.WriteLine(msg)
                    msg = ""
                    ' sc3Farkles is written here, but SetFarklePenalty rederives it after loading.
                    msg = scThreePair & "," & scTwoTriples & "," & scStraight & "," & scThreeOnes
                    msg = msg & "," & scStartGame & "," & sc3Farkles & "," & scGameOver & "," & scSixOfAKind
                    msg = msg & "," & sc4ofaKind & "," & sc5ofaKind
                    sW.WriteLine(msg)
                    msg = ""
                    msg = bolResetFarkleCount & "," & decAIDelay
                    sW.WriteLine(msg)

                    sW.Flush()
                    sW.Close()
                Catch ex As Exception
                    Return False
                End Try

            Case "Read"
                Dim sr As StreamReader
                Dim Line As String
                Dim ret() As String
                Dim i1 As Integer

                If File.Exists(OptFile) Then
                    sr = New StreamReader(OptFile)
                    Try
                        Line = sr.ReadLine
                        ret = Split(Line, ",")
                        For i1 = 1 To 4
                            ' A name line with fewer than four items raises an index error, which
                            ' the outer Catch turns into False, so Form1_Load falls back to
                            ' SetDefaults.
                            PlayerName(i1) = ret(i1 - 1)
                        Next

                        Line = sr.ReadLine
                        ret = Split(Line, ",")
                        For i1 = 1 To 4
                            bolCompPlayer(i1) = CBool(ret(i1 - 1))
                        Next

                        Line = sr.ReadLine
                        ret = Split(Line, ",")
                        ' intPlayers converts implicitly from text, so a non-numeric item also
                        ' ends the read with False.
                        intPlayers = ret(0)
                        bol3FarklePenalty = CBool(ret(1))

                        Line = sr.ReadLine
                        ret = Split(Line, ",")
                        scThreePair = CInt(ret(0))
                        scTwoTriples = CInt(ret(1))
                        scStraight = CInt(ret(2))
                        scThreeOnes = CInt(ret(3))
                        scStartGame = CInt(ret(4))
                        sc3Farkles = CInt(ret(5))
                        scGameOver = CInt(ret(6))
                        scSixOfAKind = CInt(ret(7))
                        sc4ofaKind = CInt(ret(8))
                        sc5ofaKind = CInt(ret(9))

                        Line = sr.ReadLine
                        ret = Split(Line, ",")
                        ' The fifth line is read item by item with its own fallbacks, so a missing
                        ' or unreadable farkle-reset flag or delay takes True and 1 instead of
                        ' failing the whole read.
                        Try
                            bolResetFarkleCount = CBool(ret(0))
                        Catch
                            bolResetFarkleCount = True
                        End Try

                        Try
                            decAIDelay = CDec(ret(1))
                        Catch
                            decAIDelay = 1
                        End Try

                        sr.Close()
                    Catch e As Exception
                        sr.Close()
                        Return False
                    End Try
                    Return True
                Else
                    Return False
                End If
        End Select


    End Function

    ''' <summary>
    ''' Reads the seven lines ExitProgram writes: scores, farkle counts, entry flags, dice throw
    ''' flags, dice values, four game flags, then turn, turn total and the roll value shown. A
    ''' missing or malformed line throws, is caught and returns False, so Form1_Load starts a new
    ''' game, and NewGame then resets the fields already read.
    ''' </summary>
    Private Function LoadSaveGame() As Boolean
        Dim i As Integer
        Dim Line As String
        Dim Ret() As String
        Dim strmR As StreamReader = Nothing
        If File.Exists(SaveFile) Then
            Try
                strmR = New StreamReader(SaveFile)

                Line = strmR.ReadLine
                Ret = Split(Line, ",")
                ' File items are 0-based and player slots 1-based, so item i - 1 goes to player i.
                For i = 1 To 4
                    intPlayerScores(i) = CInt(Ret(i - 1))
                Next

                Line = strmR.ReadLine
                Ret = Split(Line, ",")

                For i = 1 To 4
                    intPlayerFarkles(i) = CInt(Ret(i - 1))
                Next

                Line = strmR.ReadLine
                Ret = Split(Line, ",")

                For i = 1 To 4
                    bolPlayerEntry(i) = CBool(Ret(i - 1))
                Next

                Line = strmR.ReadLine
                Ret = Split(Line, ",")
                ' bolFirstRoll ends True only if no die is held or rolled. After the first held or
                ' rolled die it stays False.
                bolFirstRoll = True
                For i = 1 To 6
                    bolRollD(i) = CBool(Ret(i - 1))
                    If bolRollD(i) = True And bolFirstRoll = True Then
                        bolFirstRoll = True
                    ElseIf bolRollD(i) = False And bolFirstRoll = True Then
                        bolFirstRoll = False
                    End If
                Next

                'Load current dice into field
                Line = strmR.ReadLine
                Ret = Split(Line, ",")
                For i = 1 To 6
                    intRollVals(i) = CInt(Ret(i - 1))
                    ' Example: six dice all marked to throw with values 0,0,0,0,0,0 leave
                    ' bolFirstRoll True, so the pass button stays off after loading.
                    If intRollVals(i) > 0 Then bolFirstRoll = False
                Next

                Line = strmR.ReadLine
                Ret = Split(Line, ",")
                bolAllDiceUsed = CBool(Ret(0))
                bolLastTurn = CBool(Ret(1))
                bolNewGame = CBool(Ret(2))
                bolGameOver = CBool(Ret(3))

                Line = strmR.ReadLine
                Ret = Split(Line, ",")
                intPlayerTurn = CInt(Ret(0))
                intTurnTotal = CInt(Ret(1))
                lblTurnTotal.Text = intTurnTotal
                lblRollValue.Text = CInt(Ret(2))
                ' The pass value is rebuilt as turn total plus roll value, the same sum
                ' AnimateDice shows.
                lblPassValue.Text = intTurnTotal + CInt(Ret(2))

                strmR.Close()
                ' Restores whether passing is allowed; with bolFirstRoll True the button stays off
                ' whatever the totals are.
                EnablePassButton(intTurnTotal + CInt(lblRollValue.Text), bolFirstRoll)


                Return True
            Catch e As Exception
                If strmR IsNot Nothing Then strmR.Close()
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes the game to sav0.txt in the line order LoadSaveGame reads, then closes the form.
    ''' </summary>
    Private Sub ExitProgram()
        'On exit, write to sav0.txt file the game values
        Dim i As Integer
        ' The strings start as Nothing, which VB concatenation treats as an empty string.
        Dim strR, strD, strDV As String
        ' If file exists, delete it, then create new file.
        If File.Exists(SaveFile) Then File.Delete(SaveFile)
        'Fill variables from 1-4 array values
        For i = 1 To 4
            strR = strR & intPlayerScores(i) & ","
            strD = strD & intPlayerFarkles(i) & ","
            strDV = strDV & bolPlayerEntry(i) & ","
        Next
        ' Lines are read back by position, so any change in order or count here must be made in
        ' LoadSaveGame too.
        Dim sW As StreamWriter = File.AppendText(SaveFile)
        sW.WriteLine(strR)
        sW.WriteLine(strD)
        sW.WriteLine(strDV)


        'Save dice status
        strR = "" : strD = "" : strDV = ""
        For i = 1 To 6
            strR = strR & bolRollD(i) & ","
            strD = strD & intRollVals(i) & ","

        Next
        sW.WriteLine(strR)
        sW.WriteLine(strD)

        'write turn total, new game, last turn to file.
        strR = "" : strD = ""
        strR = bolAllDiceUsed & "," & bolLastTurn & "," & bolNewGame & "," & bolGameOver
        ' The roll value is read back from its label, so what is saved is what the screen shows.
        strD = intPlayerTurn & "," & intTurnTotal & "," & CInt(lblRollValue.Text)
        sW.WriteLine(strR)
        sW.WriteLine(strD)
        'Close stream and application
        sW.Flush()
        sW.Close()
        ' Closing comes only after the file is flushed and closed, so the save is complete before
        ' the form goes.
        Me.Close()
    End Sub

    ''' <summary>
    ''' DieCount picks what to test. 1 to 6 return DieCount times the number of dice showing that
    ''' face, which every other check builds on: DiceScore(4, 0) = 12 means three 4s. 7 to 16 score,
    ''' in turn, three pairs, two triples, a straight, six, five and four of a kind, nothing, three
    ''' of a kind of 2 to 6, ones, and fives. Scoring branches add to DiceUsed and call AIHoldDice;
    ''' calls that only count pass a literal 0.
    ''' </summary>
    Private Function DiceScore(ByVal DieCount As Integer, ByRef DiceUsed As Integer) As Integer
        Dim i, x1, x2, x3, xSingles, XTrip, x7, x8, x9, x10, x11, x12 As Integer
        Dim intScore As Integer = 0

        'Loops through the 6 dice and calculates scores. Uses variable DieCount to see which
        '   dice relationship it tests for to score

        If DieCount < 7 Then        'This loop checks for total dice values
            For i = 1 To 6
                If intRollVals(i) = DieCount Then
                    intScore = intScore + DieCount
                End If
            Next

        ElseIf DieCount = 7 Then    'Checks if pairs
            ' A pair is exactly two of a face, twice the face value; x1 < x2 < x3 tests each set
            ' of three faces once, and four of a kind plus a pair does not count as three pairs.
            For x1 = 1 To 4
                If Me.DiceScore(x1, 0) = 2 * x1 Then
                    For x2 = x1 + 1 To 5
                        If Me.DiceScore(x2, 0) = 2 * x2 Then
                            For x3 = x2 + 1 To 6
                                If Me.DiceScore(x3, 0) = 2 * x3 Then
                                    'Has three pairs
                                    intScore = scThreePair
                                    ' Whole-roll combinations set DiceUsed to 6 rather than
                                    ' adding, and bolAllDiceUsed makes CalcDice skip every later
                                    ' branch, so 1,1,3,3,5,5 scores scThreePair alone and not also
                                    ' 200 for the ones and 100 for the fives.
                                    bolAllDiceUsed = True
                                    DiceUsed = 6    'Setting dice number used to 6 (can't stop rolling)
                                    AIHoldDice(0)
                                End If
                            Next
                        End If
                    Next
                End If
            Next

        ElseIf DieCount = 8 Then    'Checks if two triples
            ' XTrip starts at 2, but ones are still found as the other triple through x7: for
            ' 1,1,1,4,4,4, XTrip 4 matches and then x7 1 matches.
            For XTrip = 2 To 6
                If Me.DiceScore(XTrip, 0) = 3 * XTrip Then
                    For x7 = 1 To 6
                        If x7 <> XTrip Then
                            If Me.DiceScore(x7, 0) = 3 * x7 Then
                                intScore = scTwoTriples
                                bolAllDiceUsed = True
                                DiceUsed = 6    'Setting dice number used to 6 (can't stop rolling)
                                AIHoldDice(0)
                            End If
                        End If
                    Next
                End If
            Next

        ElseIf DieCount = 9 Then    'Checks for straight (1,2,3,4,5,6)
            ' Each face seen exactly once counts, and all six must count for a straight.
            For x8 = 1 To 6
                If Me.DiceScore(x8, 0) = x8 Then
                    xSingles = xSingles + 1
                    If xSingles = 6 Then
                        intScore = scStraight
                        bolAllDiceUsed = True
                        DiceUsed = 6    'Setting dice number used to 6 (can't stop rolling)
                        AIHoldDice(0)
                    End If
                End If
            Next

        ElseIf DieCount = 10 Then
            For x9 = 1 To 6
                If Me.DiceScore(x9, 0) = 6 * x9 Then    'Checks for 6 of a kind
                    ' Under 10 the setting is a multiplier: six ones give scThreeOnes times it,
                    ' six of another face give face * 100 times it. At 10 or more it is the flat
                    ' score itself, 1000 or 2000 from the options.
                    If scSixOfAKind < 10 Then
                        If x9 = 1 Then
                            intScore = scThreeOnes * scSixOfAKind
                        Else
                            intScore = x9 * 100 * scSixOfAKind
                        End If
                    Else
                        intScore = scSixOfAKind
                    End If
                    bolAllDiceUsed = True
                    DiceUsed = 6
                    AIHoldDice(0)
                End If
            Next

        ElseIf DieCount = 11 And sc5ofaKind > 0 Then
            ' Runs only when the option is above 0; at 0, five of a kind is left to the
            ' three-of-a-kind, ones and fives branches.
            For x10 = 1 To 6
                If Me.DiceScore(x10, 0) = x10 * 5 Then      '5 of a kind
                    If sc5ofaKind < 10 Then
                        If x10 = 1 Then
                            intScore = scThreeOnes * sc5ofaKind
                        Else
                            intScore = x10 * 100 * sc5ofaKind
                        End If
                    Else
                        intScore = sc5ofaKind
                    End If
                    ' Example: 4,4,4,4,4,2 with the default multiplier 4 gives 4 * 100 * 4 = 1600
                    ' and adds 5 to DiceUsed.
                    DiceUsed = DiceUsed + 5
                    AIHoldDice(x10)
                End If
            Next

        ElseIf DieCount = 12 And sc4ofaKind > 0 Then
            For x11 = 1 To 6
                ' Same pattern for four of a kind: four ones with the default multiplier 2 give
                ' 1000 * 2 = 2000.
                If Me.DiceScore(x11, 0) = x11 * 4 Then      ' 4 of a kind
                    If sc4ofaKind < 10 Then
                        If x11 = 1 Then
                            intScore = scThreeOnes * sc4ofaKind
                        Else
                            intScore = x11 * 100 * sc4ofaKind
                        End If
                    Else
                        intScore = sc4ofaKind
                    End If
                    DiceUsed = DiceUsed + 4
                    AIHoldDice(x11)
                End If
            Next

        ElseIf DieCount = 13 Then
            ' Returns 0, so this step adds nothing to the CalcDice total.
            Exit Function

        ElseIf DieCount = 14 Then
            ' Starts at 2 because three ones score through the DieCount 15 branch. Exactly three
            ' matching dice score here, and so do four or five when the 4 or 5 of a kind option is
            ' None; then only three of them are used and held.
            For x12 = 2 To 6
                If Me.DiceScore(x12, 0) = 3 * x12 Or (Me.DiceScore(x12, 0) = 4 * x12 And sc4ofaKind = 0) Or (Me.DiceScore(x12, 0) = 5 * x12 And sc5ofaKind = 0) Then      'Three of a kind x12 is roll value.
                    ' Example: 6,6,6,2,3,4 gives 600 and holds three 6s. With the four-of-a-kind
                    ' option at None, 3,3,3,3 gives 300 and holds only three of them, leaving the
                    ' fourth in play.
                    intScore = 100 * x12
                    DiceUsed = DiceUsed + 3
                    AIHoldDice(x12, 3)
                End If

            Next
        ElseIf DieCount = 15 Then
            ' x13 is the number of ones, since each one adds 1.
            Dim x13 As Integer = Me.DiceScore(1, 0)
            Dim xRollOnes As Integer
            If x13 > 0 And bolAllDiceUsed = False Then
                If x13 < 3 Then
                    ' Example: two ones give 200 and add 2 to DiceUsed.
                    intScore = x13 * 100
                    DiceUsed = DiceUsed + x13
                ElseIf Me.DiceScore(1, 0) = 3 Then
                    intScore = scThreeOnes
                    DiceUsed = DiceUsed + 3
                ElseIf x13 > 3 Then
                    ' Four to six ones have scored through their 4, 5 or 6 of a kind check, so
                    ' they add nothing here. When the 4 or 5 of a kind option is None, they score
                    ' as three ones and 100 for each further one.
                    xRollOnes = x13
                    ' Example with the four-of-a-kind option at None: four ones give scThreeOnes +
                    ' 100 = 1100 and DiceUsed + 4. With the option on, xRollOnes stays 4 and
                    ' nothing is added here.
                    If (x13 = 4 And sc4ofaKind = 0) Or (x13 = 5 And sc5ofaKind = 0) Then xRollOnes = 3 : intScore = scThreeOnes : DiceUsed = DiceUsed + 3
                    If x13 - xRollOnes > 0 Then
                        intScore = intScore + ((x13 - (xRollOnes)) * 100)
                        DiceUsed = DiceUsed + (x13 - xRollOnes)
                    End If
                End If
                ' Called with the default count, so on a computer turn every one on the table is
                ' held.
                AIHoldDice(1)
            End If


        ElseIf DieCount = 16 Then
            Dim x13 As Integer
            Dim xRoll15 As Integer

            ' x13 here is five times the number of fives: 5, 10, 15 and so on.
            x13 = Me.DiceScore(5, 0)
            If x13 > 0 And bolAllDiceUsed = False Then
                ' One or two fives score 50 each: 10 gives (10 / 5) * 50 = 100. Exactly three
                ' fives (15) match neither branch, since the three-of-a-kind branch has already
                ' scored them as 500.
                If x13 < 15 Then
                    intScore = (x13 / 5) * 50
                    DiceUsed = DiceUsed + (x13 / 5)
                ElseIf x13 > 15 Then
                    ' This works the same way as xRollOnes, in steps of 5. When the 4 or 5 of a
                    ' kind option is None, the three-of-a-kind check has scored three of the fives
                    ' as 500 and each further five scores 50.
                    xRoll15 = x13
                    ' Example: five fives with the five-of-a-kind option at None give 25 - 15 =
                    ' 10, so 100 more on top of the 500; with the option on, xRoll15 stays 25 and
                    ' nothing is added.
                    If (x13 = 20 And sc4ofaKind = 0) Or (x13 = 25 And sc5ofaKind = 0) Then xRoll15 = 15
                    If x13 - xRoll15 > 0 Then
                        intScore = ((x13 - xRoll15) / 5) * 50
                        DiceUsed = DiceUsed + (x13 - xRoll15) / 5
                    End If

                End If
                ' As with the ones, every five on the table is held on a computer turn.
                AIHoldDice(5)
            End If
        End If
        Return intScore
    End Function

    ''' <summary>
    ''' Starts a new game at once, with no confirmation, keeping the current options.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        NewGame()
    End Sub

    Private Sub btnMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu.Click
        ' The hidden designer button keeps its location, which matches the picture button laid
        ' over it, so the menu opens at the visible button.
        ContextMenu1.Show(Me, btnMenu.Location)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmA As New frmAbout
        frmA.ShowDialog()
    End Sub

    ''' <summary>
    ''' Leaving through the menu saves the game first.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ExitProgram()
    End Sub

    ''' <summary>
    ''' Wired both to the hidden designer button and, through MakePassButton, to passbtn.
    ''' </summary>
    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        PASS()
    End Sub

    ''' <summary>
    ''' Banks the turn. The score of the dice now on the table, where dice held earlier are 0 and
    ''' add nothing, is added to intTurnTotal and then to the player's score. A player who has not
    ''' entered and is short of scStartGame gets a message and keeps the turn with nothing banked.
    ''' </summary>
    Private Sub PASS()
        Dim TempTurnTotal As Integer
        Dim msg As String
        'Add dice total to intTurnTotal
        ' add intTurnTotal to Players total
        TempTurnTotal = CalcDice(0)
        ' Example with scStartGame 500: a turn total of 300 plus a throw worth 150 gives 450, so
        ' the pass is refused; 350 plus 150 reaches 500 and is banked.
        If bolPlayerEntry(intPlayerTurn) = False And intTurnTotal + TempTurnTotal < scStartGame Then
            msg = "You must have " & ControlChars.CrLf & scStartGame & " points to Enter Game." & ControlChars.CrLf & "Keep Rolling!"
            gMsgBox(msg, gMsgStyle.Information)
        Else
            intTurnTotal = intTurnTotal + TempTurnTotal
            intPlayerScores(intPlayerTurn) = intPlayerScores(intPlayerTurn) + intTurnTotal
            ' With the reset option on, a banked turn clears the farkle count, so only three
            ' farkles in a row bring the penalty.
            If bolResetFarkleCount = True Then intPlayerFarkles(intPlayerTurn) = 0
            If bolPlayerEntry(intPlayerTurn) = False Then bolPlayerEntry(intPlayerTurn) = True
            ' Reaching the target starts the last round; CheckGameOver, run from ResetDice,
            ' announces it to each following player.
            If intPlayerScores(intPlayerTurn) >= scGameOver Then
                bolLastTurn = True
            End If
            'Reset Dice and other Values
            ResetDice()
        End If

        ' Also runs after a refused pass, so the player has to throw again.
        btnPass.Enabled = False
        passbtn.Visible = False

        ' Checks the player now up after ResetDice; if it is a computer, its turn runs inside this
        ' call, and a chain of computer players is played through nested AIRoll calls.
        If bolCompPlayer(intPlayerTurn) = True And bolGameOver = False Then AIRoll()
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        'Show options on new game.
        If MsgBox("Changing options will start a new game.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Options are applied and saved only after the player accepts that the game restarts.
            SetOptions()
            NewGame()
        End If
    End Sub

    Private Sub btnRoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoll.Click
        RollDice()
    End Sub

    ''' <summary>
    ''' One press of Roll. After the first throw of a turn it first scores the newly held dice
    ''' through CalcHOLDDice and adds them to intTurnTotal; if that fails, nothing is thrown. When
    ''' every die is held, all six are marked to throw again before AnimateDice throws the free
    ''' ones.
    ''' </summary>
    Private Sub RollDice()
        If bolGameOver = True Then Exit Sub
        ' The first throw ends the new-game state, so the next ResetDice moves the turn on.
        bolNewGame = False
        If bolFirstRoll = False Then
            Dim DiceVal As Integer
            ' Example: after a throw of 1,5,2,2,3,4, holding the 1 and the 5 gives DiceVal 150,
            ' and the other four dice are thrown.
            DiceVal = CalcHOLDDice()
            If DiceVal > 0 Then
                intTurnTotal = intTurnTotal + DiceVal
                If intTurnTotal > 0 Then
                    lblTurnTotal.Text = intTurnTotal
                Else
                    Exit Sub
                End If
            Else : Exit Sub
            End If
        End If

        lblRollValue.Text = "0"
        lblPassValue.Text = "0"

        ' True only when all six are held, the hot-dice case: all six are thrown again and the
        ' turn total is kept.
        If CheckALLRoll() Then
            ResetDiceRoll()
        End If
        bolFirstRoll = False
        AnimateDice()
    End Sub

    ''' <summary>
    ''' True when no die is marked to throw.
    ''' </summary>
    Private Function CheckALLRoll() As Boolean
        Dim i As Integer
        For i = 1 To 6
            If bolRollD(i) = True Then Return False
        Next
        Return True
    End Function

    Private Sub ResetDiceRoll()
        Dim i As Integer
        For i = 1 To 6
            bolRollD(i) = True
        Next
    End Sub

    ''' <summary>
    ''' Gives each die marked to throw six quick passes of random faces, with DoEvents letting each
    ''' pass paint; only the last pass's faces stay. Held dice get value 0 because their points are
    ''' already in intTurnTotal, and their images are left as they are.
    ''' </summary>
    Private Sub AnimateDice()
        Dim i As Integer

        For i = 1 To 6

            If bolRollD(1) = True Then
                intRollVals(1) = GetDieNumber()

                pbxD1.Image = GetPicture(intRollVals(1) + 10)

            Else : intRollVals(1) = 0
            End If

            If bolRollD(2) = True Then
                intRollVals(2) = GetDieNumber()

                pbxD2.Image = GetPicture(intRollVals(2) + 10)
            Else : intRollVals(2) = 0
            End If

            If bolRollD(3) = True Then
                intRollVals(3) = GetDieNumber()

                pbxD3.Image = GetPicture(intRollVals(3) + 10)
            Else : intRollVals(3) = 0
            End If

            If bolRollD(4) = True Then
                intRollVals(4) = GetDieNumber()

                pbxD4.Image = GetPicture(intRollVals(4) + 10)
            Else : intRollVals(4) = 0
            End If

            If bolRollD(5) = True Then
                intRollVals(5) = GetDieNumber()

                pbxD5.Image = GetPicture(intRollVals(5) + 10)
            Else : intRollVals(5) = 0
            End If

            If bolRollD(6) = True Then
                intRollVals(6) = GetDieNumber()

                pbxD6.Image = GetPicture(intRollVals(6) + 10)
            Else : intRollVals(6) = 0
            End If

            Application.DoEvents()
        Next
        Dim RollVal As Integer
        ' Scores everything thrown; on a computer turn this call also marks the scoring dice as
        ' held.
        RollVal = CalcDice(0)

        lblRollValue.Text = RollVal
        lblPassValue.Text = RollVal + intTurnTotal

        ' A throw worth nothing is a farkle and loses the turn total; otherwise the pass button
        ' follows the total the player would bank.
        If RollVal = 0 Then
            Farkle()
        Else : EnablePassButton(RollVal + intTurnTotal)
        End If
    End Sub

    ''' <summary>
    ''' Firstroll is True only when a saved turn is restored with no die held or rolled. A player
    ''' who has entered may always pass. Otherwise the pass value must reach scStartGame.
    ''' </summary>
    Private Sub EnablePassButton(ByVal ScoreValue As Integer, Optional ByVal Firstroll As Boolean = False)
        Dim passSetting As Boolean

        If Firstroll = True Then
            passSetting = False
        ElseIf bolPlayerEntry(intPlayerTurn) Then
            passSetting = True
        ElseIf ScoreValue < scStartGame Then
            passSetting = False
        Else
            passSetting = True
        End If
        ' Both the hidden designer button and the visible picture button are set, so the two stay
        ' in step.
        btnPass.Enabled = passSetting
        passbtn.Visible = passSetting
    End Sub

    ''' <summary>
    ''' Scores only the dice the player has newly held, and rejects the hold if any held die does
    ''' not score or if nothing scores. On rejection it shows a message, puts the values back and
    ''' returns 0, and RollDice then throws nothing.
    ''' </summary>
    Private Function CalcHOLDDice() As Integer
        Dim i As Integer
        Dim intDiceUsed As Integer
        Dim intBack(6) As Integer
        Dim TestTotal As Integer
        Dim intNumDice As Integer

        ' Dice still marked to throw are zeroed and counted, and dice already at 0 from earlier
        ' throws are counted too; intNumDice is then the number of dice not newly held, and
        ' intRollVals keeps only the newly held ones for scoring.
        For i = 1 To 6
            intBack(i) = intRollVals(i) 'enter current value in case of failed int
            If intRollVals(i) > 0 And bolRollD(i) = True Then
                intRollVals(i) = 0
                intNumDice = intNumDice + 1
            ElseIf intRollVals(i) = 0 Then
                intNumDice = intNumDice + 1
            End If
        Next

        TestTotal = CalcDice(intDiceUsed)
        ' 6 - intNumDice is the number of newly held dice. Example: holding a 1 and a 3 makes it
        ' 2, but CalcDice scores only the 1, so intDiceUsed is 1 and the hold is refused.
        If (6 - intNumDice) > intDiceUsed Then
            gMsgBox("You can only hold scorable dice", gMsgStyle.Information)
            For i = 1 To 6
                ' Values are restored so the player can change the holds; the hold marks in
                ' bolRollD stay as the player set them.
                intRollVals(i) = intBack(i)
            Next
            TestTotal = 0
        ElseIf TestTotal = 0 Then
            gMsgBox("You must select scoreable dice!", gMsgStyle.Information)
            For i = 1 To 6
                intRollVals(i) = intBack(i)
            Next
            TestTotal = 0
        End If
        ' On success the zeroed values stay, and AnimateDice overwrites the dice marked to throw.
        Return TestTotal
    End Function

    ''' <summary>
    ''' Adds DiceScore branches 7 to 16 over the current intRollVals in that order, so whole-roll
    ''' combinations are checked before the smaller ones. When one of them sets bolAllDiceUsed the
    ''' loop stops, and the flag is cleared before returning so the next call starts fresh. DiceUsed
    ''' is passed through by reference and accumulates the number of scoring dice.
    ''' </summary>
    Private Function CalcDice(ByRef DiceUsed As Integer) As Integer
        Dim TempTotal As Integer = 0
        'intDieMulti selects which scoring combination DiceScore checks
        Dim intDieMulti As Integer
        For intDieMulti = 7 To 16
            TempTotal = TempTotal + DiceScore(intDieMulti, DiceUsed)
            If bolAllDiceUsed = True Then Exit For
        Next
        bolAllDiceUsed = False
        Return TempTotal
    End Function

    ''' <summary>
    ''' Loses the turn: it clears the turn total and labels, shows the farkle message, and counts
    ''' the farkle. Every third one adds sc3Farkles to the score and restarts the count. Example
    ''' with the penalty on: a player at 2500 drops to 1500, and one at 500 drops to -500, since
    ''' nothing keeps scores at 0 or above. With the penalty off sc3Farkles is 0 and only the count
    ''' restarts.
    ''' </summary>
    Private Sub Farkle()
        Dim rollstr As String
        'Farkle, reset values
        rollstr = "" & ControlChars.CrLf & intRollVals(1) & intRollVals(2) & intRollVals(3) & intRollVals(4) & intRollVals(5) & intRollVals(6)
        lblRollValue.Text = "0"
        lblPassValue.Text = "0"
        intTurnTotal = 0
        Dim msg As String
        msg = PlayerName(intPlayerTurn) & " FARKLED!"

        If bolCompPlayer(intPlayerTurn) Then
            msg = "Computer " & msg
            lblAIText.Text = "F A R K L E ! !"

        End If
        gMsgBox(msg, gMsgStyle.Farkle)
        lblTurnTotal.Text = "0"

        'Check for farkle count, penalty
        intPlayerFarkles(intPlayerTurn) = intPlayerFarkles(intPlayerTurn) + 1
        ' The count reaches 3 only if no banked pass with the reset option on has cleared it in
        ' between.
        If intPlayerFarkles(intPlayerTurn) = 3 Then
            intPlayerScores(intPlayerTurn) = intPlayerScores(intPlayerTurn) + sc3Farkles
            intPlayerFarkles(intPlayerTurn) = 0
        End If

        'Reset Dice and other Values
        ResetDice()

        ' As in PASS, a computer player who is now up starts playing inside this call.
        If bolCompPlayer(intPlayerTurn) = True And bolGameOver = False Then AIRoll()

    End Sub
    ''' <summary>
    ''' Fills frmOptions from the fields, shows it modally, then reads every control back however
    ''' the dialog was closed, writes opt.txt and rederives sc3Farkles. The combo texts convert
    ''' implicitly to numbers, so each must hold one, and the multiplier combos go through
    ''' intBookMultiplier. Only players 2 to 4 have computer check boxes.
    ''' </summary>
    Private Sub SetOptions()
        Dim frmO As New frmOptions

        'Read current settings and prepare to show on form
        frmO.cbxPlayers.Text = intPlayers
        frmO.cbxStartGame.Text = scStartGame
        frmO.cbxEndGame.Text = scGameOver
        frmO.txtP1.Text = PlayerName(1)
        frmO.txtP2.Text = PlayerName(2)
        frmO.txtP3.Text = PlayerName(3)
        frmO.txtP4.Text = PlayerName(4)
        ' The delay is shown with one decimal place, such as 1.0 or 1.5, through strAIDelay.
        frmO.cbxAIDelay.Text = strAIDelay(decAIDelay)
        frmO.chkComp2.Checked = bolCompPlayer(2)
        frmO.chkComp3.Checked = bolCompPlayer(3)
        frmO.chkComp4.Checked = bolCompPlayer(4)
        frmO.chk3Farkle.Checked = bol3FarklePenalty
        ' The box asks whether to keep the count, so its value is the inverse of
        ' bolResetFarkleCount.
        frmO.chkNoResetCount.Checked = Not bolResetFarkleCount
        frmO.cbxStraight.Text = scStraight
        ' The long form, such as 2x 3 of a kind, starts with the two characters intBookMultiplier
        ' reads back.
        frmO.cbx6Kind.Text = strBookMultiplier(scSixOfAKind, False)
        frmO.cbx4Kind.Text = strBookMultiplier(sc4ofaKind, False)
        frmO.cbx5Kind.Text = strBookMultiplier(sc5ofaKind, False)
        frmO.cbx3Pr.Text = scThreePair
        frmO.cbx3Ones.Text = scThreeOnes
        frmO.cbx2Trip.Text = scTwoTriples

        'Show form
        frmO.ShowDialog()

        'On Dispose Options Form - read changes and implement
        intPlayers = frmO.cbxPlayers.Text
        ' Implicit text-to-integer conversions; a non-numeric entry raises an error here.
        scStartGame = frmO.cbxStartGame.Text
        scGameOver = frmO.cbxEndGame.Text
        PlayerName(1) = Trim(frmO.txtP1.Text)
        PlayerName(2) = Trim(frmO.txtP2.Text)
        PlayerName(3) = Trim(frmO.txtP3.Text)
        PlayerName(4) = Trim(frmO.txtP4.Text)
        ' The delay converts from its combo text, such as 1.5, into seconds.
        decAIDelay = frmO.cbxAIDelay.Text
        bolCompPlayer(2) = frmO.chkComp2.Checked
        bolCompPlayer(3) = frmO.chkComp3.Checked
        bolCompPlayer(4) = frmO.chkComp4.Checked
        bol3FarklePenalty = frmO.chk3Farkle.Checked
        bolResetFarkleCount = Not frmO.chkNoResetCount.Checked
        scStraight = frmO.cbxStraight.Text
        ' Long texts map back to their numbers: 8x 3 of a kind gives 8, and 1000 gives 1000
        ' through its first two characters.
        scSixOfAKind = intBookMultiplier(frmO.cbx6Kind.Text)
        sc4ofaKind = intBookMultiplier(frmO.cbx4Kind.Text)
        sc5ofaKind = intBookMultiplier(frmO.cbx5Kind.Text)
        scThreePair = frmO.cbx3Pr.Text
        scThreeOnes = frmO.cbx3Ones.Text
        scTwoTriples = frmO.cbx2Trip.Text

        lblEntryNote.Text = scStartGame & " points needed to enter game."
        ' Saved before the penalty is rederived, so the file keeps the value left from the last
        ' load or save.
        SetSettings("Write")
        SetFarklePenalty()

        frmO.Dispose()

    End Sub


#Region "Dice Subroutines"
    ''' <summary>
    ''' Picks the to-throw image (10 + value) or the held image (value) for one die.
    ''' </summary>
    Private Function DiceImage(ByVal CanRoll As Boolean, ByVal DiceVal As Integer) As Image
        Dim bmp As Bitmap
        If CanRoll Then
            bmp = GetPicture(10 + DiceVal)
        Else
            bmp = GetPicture(DiceVal)
        End If
        Return bmp
    End Function

    ''' <summary>
    ''' Returns dice0.gif from the program folder, or Nothing when it cannot be loaded, in which
    ''' case GetPicture uses the embedded blank die.
    ''' </summary>
    Private Function CheckExtDice0() As Bitmap
        Dim strPath As String = fullappPath & "\dice0.gif"
        Dim bmp As Bitmap
        Dim g As Graphics

        Try
            bmp = CreateBitmapFromFile(g, strPath)
        Catch ex As Exception
            'Don't need to load anything if can't find image
        End Try

        Return bmp

    End Function
    Private Function GetPictureOLD(ByVal Number As Integer) As Image
        Dim strPath As String = fullappPath & "\dice" & Trim(Number) & ".gif"
        Dim bmp As Bitmap
        Dim g As Graphics

        bmp = CreateBitmapFromFile(g, strPath)
        If bmp Is Nothing Then
            MessageBox.Show("Cannot Load bitmap.")
        Else
            Return bmp
        End If

    End Function
    ''' <summary>
    ''' Number is a face 1 to 6 for a held die or 11 to 16 for a die to throw, as DiceImage builds
    ''' it; 0 and 10 mean no value. 0 prefers the external image found at load, and otherwise 0 and
    ''' 10 come from resources. Other numbers come from the skin folder unless skinPath is DEFAULT.
    ''' </summary>
    Private Function GetPicture(ByVal Number As Integer) As Image
        Dim g As Graphics
        Dim bmp As Bitmap

        If Number = 0 And ExtDice0 IsNot Nothing Then   'Only available if True
            bmp = ExtDice0
        ElseIf Number = 0 Or Number = 10 Then
            bmp = LoadImageFromResource(Number)
        Else
            'Try to load images from saved skin.
            'If that fails, do the following
            'Check if setting is default or Skin path
            If skinPath <> "DEFAULT" Then
                ' The path is fullappPath, then \skins, then skinPath, then \dice with the number
                ' and .gif.
                Dim strPath As String = fullappPath & "\skins" & skinPath & "\dice" & Trim(Number) & ".gif"
                bmp = CreateBitmapFromFile(g, strPath)
                If bmp Is Nothing Then
                    MessageBox.Show("Cannot Load 'dice" & Trim(Number) & ".gif.' " & ControlChars.CrLf & "Using DEFAULT skin.")
                    skinPath = "DEFAULT"
                    ' After a failed skin load skinPath is DEFAULT, so this and every later call
                    ' take embedded images.
                    SetSettings("Write")
                    bmp = LoadImageFromResource(Number)
                End If
            Else
                bmp = LoadImageFromResource(Number)
            End If
        End If
        Return bmp
    End Function

    ''' <summary>
    ''' Returns the loaded Bitmap, or Nothing when the file is missing or unreadable. A Bitmap built
    ''' from a file keeps that file open while it lives.
    ''' </summary>
    Private Function CreateBitmapFromFile(ByVal g As Graphics, ByVal FILE_NAME As String)
        Dim bmp As Bitmap
        Try
            ' Make a Bitmap object to display.
            bmp = New Bitmap(FILE_NAME)

            Return bmp

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Rnd is in [0, 1), so 6 * Rnd + 1 lies in [1, 7) and Int gives 1 to 6 with equal chance;
    ''' Randomize in FormInit or SetSaveGame seeds it.
    ''' </summary>
    Private Function GetDieNumber() As Integer
        Dim intRNG As Integer

        intRNG = Int((6 * Rnd()) + 1)

        Return intRNG
    End Function

    ''' <summary>
    ''' Same method for 1 to intMaxVal; AILogic uses Random(3) - 1 to get 0, 1 or 2.
    ''' </summary>
    Private Function Random(ByVal intMaxVal As Integer) As Integer
        Dim intRNG As Integer

        intRNG = Int((intMaxVal * Rnd()) + 1)

        Return intRNG
    End Function

    ''' <summary>
    ''' Toggles a die between held and to-throw. Clicks are ignored on a computer turn, and dice at
    ''' 0 (held earlier or not yet thrown) cannot be toggled, so only dice from the latest throw can
    ''' be held. The handlers for dice 2 to 6 work the same on their own slots.
    ''' </summary>
    Private Sub pbxD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxD1.Click
        If bolCompPlayer(intPlayerTurn) Then
            'Can't change settings
            Exit Sub
        End If
        If intRollVals(1) > 0 Then
            bolRollD(1) = Not bolRollD(1)
            pbxD1.Image = DiceImage(bolRollD(1), intRollVals(1)) 'Convert to hold image 0 = roll, 1 = hold
        End If
    End Sub

    Private Sub pbxD2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxD2.Click
        If bolCompPlayer(intPlayerTurn) Then
            'Can't change settings
            Exit Sub
        End If
        If intRollVals(2) > 0 Then
            bolRollD(2) = Not bolRollD(2)
            pbxD2.Image = DiceImage(bolRollD(2), intRollVals(2)) 'Convert to hold image 0 = roll, 1 = hold
        End If
    End Sub

    Private Sub pbxD3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxD3.Click
        If bolCompPlayer(intPlayerTurn) Then
            'Can't change settings
            Exit Sub
        End If
        If intRollVals(3) > 0 Then
            bolRollD(3) = Not bolRollD(3)
            pbxD3.Image = DiceImage(bolRollD(3), intRollVals(3)) 'Convert to hold image 0 = roll, 1 = hold
        End If
    End Sub

    Private Sub pbxD4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxD4.Click
        If bolCompPlayer(intPlayerTurn) Then
            'Can't change settings
            Exit Sub
        End If
        If intRollVals(4) > 0 Then
            bolRollD(4) = Not bolRollD(4)
            pbxD4.Image = DiceImage(bolRollD(4), intRollVals(4)) 'Convert to hold image 0 = roll, 1 = hold
        End If
    End Sub

    Private Sub pbxD5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxD5.Click
        If bolCompPlayer(intPlayerTurn) Then
            'Can't change settings
            Exit Sub
        End If
        If intRollVals(5) > 0 Then
            bolRollD(5) = Not bolRollD(5)
            pbxD5.Image = DiceImage(bolRollD(5), intRollVals(5)) 'Convert to hold image 0 = roll, 1 = hold
        End If
    End Sub

    Private Sub pbxD6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxD6.Click
        If bolCompPlayer(intPlayerTurn) Then
            'Can't change settings
            Exit Sub
        End If
        If intRollVals(6) > 0 Then
            bolRollD(6) = Not bolRollD(6)
            pbxD6.Image = DiceImage(bolRollD(6), intRollVals(6)) 'Convert to hold image 0 = roll, 1 = hold
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Turns a setting into its label: 0 gives None, 2, 4 and 8 get a suffix (2*3X's short or 2x 3
    ''' of a kind long), and any other value, such as 1000, is shown as the number.
    ''' </summary>
    Private Function strBookMultiplier(ByVal Multiplier As Integer, Optional ByVal bolSmallStr As Boolean = False) As String
        'Convert Multiplier integer to string.  Use variable to determine if small string is desired.
        Dim strTriple As String

        If bolSmallStr Then
            strTriple = "*3X's"
        Else
            strTriple = "x 3 of a kind"
        End If

        Select Case Multiplier
            Case 0
                strBookMultiplier = "None"
            Case 2
                strBookMultiplier = "2" & strTriple
            Case 4
                strBookMultiplier = "4" & strTriple
            Case 8
                strBookMultiplier = "8" & strTriple
            Case Else
                strBookMultiplier = Multiplier
        End Select
    End Function
    ''' <summary>
    ''' Reads only the first two characters: No, 2x, 4x, 8x, 10 or 20. Round trip example:
    ''' strBookMultiplier(1000) gives 1000, whose first two characters 10 give back 1000.
    ''' </summary>
    Private Function intBookMultiplier(ByVal Multiplier As String) As Integer
        Multiplier = Mid(Multiplier, 1, 2)
        Select Case Multiplier
            Case "No"
                Return 0
            Case "2x"
                Return 2
            Case "4x"
                Return 4
            Case "8x"
                Return 8
            Case "10"
                Return 1000
            Case "20"
                Return 2000
            ' Any other text gives 0, which for the four and five of a kind settings turns that
            ' combination off.
            Case Else
                Exit Function
        End Select
    End Function


    ''' <summary>
    ''' Shows 1, 1.5 and 2 with one decimal place to match the delay combo's items; other values use
    ''' the default decimal text.
    ''' </summary>
    Private Function strAIDelay(ByVal delay As Decimal) As String
        'Convert delay value to display string
        Select Case delay
            Case 1D
                strAIDelay = "1.0"
            Case 1.5D
                strAIDelay = "1.5"
            Case 2D
                strAIDelay = "2.0"
            Case Else
                strAIDelay = delay
        End Select
    End Function

    ''' <summary>
    ''' Same as one pass of AnimateDice, but the faces come from txtDB1 to txtDB6 so a chosen throw
    ''' can be scored. It farkles on a zero score but does not enable the pass button, and
    ''' non-numeric text makes CInt raise an error.
    ''' </summary>
    Private Sub DebugDice()

        If bolRollD(1) = True Then
            intRollVals(1) = CInt(txtDB1.Text)
            pbxD1.Image = GetPicture(intRollVals(1) + 10)
        Else
            intRollVals(1) = 0
        End If

        If bolRollD(2) = True Then
            intRollVals(2) = CInt(txtDB2.Text)
            pbxD2.Image = GetPicture(intRollVals(2) + 10)
        Else
            intRollVals(2) = 0
        End If

        If bolRollD(3) = True Then
            intRollVals(3) = CInt(txtDB3.Text)
            pbxD3.Image = GetPicture(intRollVals(3) + 10)
        Else
            intRollVals(3) = 0
        End If

        If bolRollD(4) = True Then
            intRollVals(4) = CInt(txtDB4.Text)
            pbxD4.Image = GetPicture(intRollVals(4) + 10)
        Else
            intRollVals(4) = 0
        End If

        If bolRollD(5) = True Then
            intRollVals(5) = CInt(txtDB5.Text)
            pbxD5.Image = GetPicture(intRollVals(5) + 10)
        Else
            intRollVals(5) = 0
        End If

        If bolRollD(6) = True Then
            intRollVals(6) = CInt(txtDB6.Text)
            pbxD6.Image = GetPicture(intRollVals(6) + 10)
        Else
            intRollVals(6) = 0
        End If
        Application.DoEvents()

        Dim RollVal As Integer = CalcDice(0)

        lblRollValue.Text = RollVal
        lblPassValue.Text = RollVal + intTurnTotal
        If RollVal = 0 Then Me.Farkle()
    End Sub
    Private Sub DebugForm(ByVal bolVisible As Boolean)
        pnlDebug.Visible = bolVisible
    End Sub
    Private Sub mnuDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DebugForm(Not pnlDebug.Visible)
    End Sub

    Private Sub btnDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebug.Click
        DebugDice()
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        Dim frmH As New frmHowTP
        frmH.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows or hides the roll chart and keeps the menu text matching its state.
    ''' </summary>
    Private Sub mnuShowRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowRC.Click
        pnlScoreValues.Visible = Not pnlScoreValues.Visible
        If pnlScoreValues.Visible Then
            mnuShowRC.Text = "Hide Roll Chart"
        Else : mnuShowRC.Text = "Show Roll Chart"
        End If

    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    ''' <summary>
    ''' Marks up to intHoldCount dice of face DieVal as held for a computer player only. A human
    ''' player's holds come from clicking the dice.
    ''' </summary>
    Private Sub AIHoldDice(ByVal DieVal As Integer, Optional ByVal intHoldCount As Integer = 6)
        Dim i As Integer
        ' Slots left unset stay False, so only the dice changed here are redrawn.
        Dim bolDiceHold(6) As Boolean
        ' DiceScore calls this during every scoring pass, so on a computer turn any CalcDice,
        ' including the ones in AnimateDice, AILogic and PASS, holds the scoring dice as a side
        ' effect.
        If bolCompPlayer(intPlayerTurn) = False Then Return
        'DieVal = Dice value to hold
        'DieVal = 0 Value for Three Pair, Two Triples, Straight & Six of a kind for all dice
        If DieVal = 0 Then
            For i = 1 To 6
                bolRollD(i) = False
                bolDiceHold(i) = True
            Next
            'Set Die Value
        Else
            ' Example: 3,3,3,3,2,5 with the four-of-a-kind option at None: AIHoldDice(3, 3) holds
            ' the first three 3s and the fourth stays in play, then the fives branch holds the 5.
            For i = 1 To 6
                If intRollVals(i) = DieVal And intHoldCount > 0 Then
                    intHoldCount = intHoldCount - 1
                    bolRollD(i) = False
                    bolDiceHold(i) = True
                End If
            Next

        End If

        If bolDiceHold(1) = True Then pbxD1.Image = DiceImage(bolRollD(1), intRollVals(1))
        If bolDiceHold(2) = True Then pbxD2.Image = DiceImage(bolRollD(2), intRollVals(2))
        If bolDiceHold(3) = True Then pbxD3.Image = DiceImage(bolRollD(3), intRollVals(3))
        If bolDiceHold(4) = True Then pbxD4.Image = DiceImage(bolRollD(4), intRollVals(4))
        If bolDiceHold(5) = True Then pbxD5.Image = DiceImage(bolRollD(5), intRollVals(5))
        If bolDiceHold(6) = True Then pbxD6.Image = DiceImage(bolRollD(6), intRollVals(6))
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Shows or hides the computer's status panel and brings it to the front.
    ''' </summary>
    Private Sub AIHideButtons(ByVal Hide As Boolean)
        'Place copy holding AI Score
        pnlAIText.Visible = Hide
        pnlAIText.BringToFront()
    End Sub
    ''' <summary>
    ''' Plays a whole computer turn: asks AILogic, throws or passes, and repeats while intPlayerTurn
    ''' is still this player. The turn ends through PASS or Farkle, both of which call ResetDice and
    ''' move intPlayerTurn on. The form's thread blocks during each pause, so DoEvents runs first to
    ''' paint the latest text and dice.
    ''' </summary>
    Private Sub AIRoll()
        Dim AIPlayerTurn As Integer = intPlayerTurn
        AIHideButtons(True)
        Do While intPlayerTurn = AIPlayerTurn
            pnlAIText.Visible = True    'Text Inforamtion showing AI Activity
            Select Case AILogic()
                Case "ROLL"      'Roll
                    lblAIText.Text = PlayerName(intPlayerTurn) & " rolls..."
                    Application.DoEvents()
                    RollDice()
                    Application.DoEvents()
                    ' decAIDelay is in seconds, so 1.5 gives a 1500-millisecond pause.
                    Threading.Thread.Sleep(decAIDelay * 1000)   '1000 = 1 second
                Case "PASS"
                    lblAIText.Text = PlayerName(intPlayerTurn) & " will pass."
                    Application.DoEvents()
                    Threading.Thread.Sleep(1500)    '1000 = 1 second
                    PASS()
            End Select
        Loop
        AIHideButtons(False)
    End Sub
    ''' <summary>
    ''' Counts dice not marked to throw, including those at 0 from earlier throws of the turn.
    ''' </summary>
    Private Function CountDiceHold() As Integer
        Dim i As Integer
        'Count how many dice are you current holding
        For i = 1 To 6
            If bolRollD(i) = False Then CountDiceHold = CountDiceHold + 1
        Next
        Return CountDiceHold
    End Function
    ''' <summary>
    ''' Decides ROLL or PASS from the number of dice left to throw, the turn total including the
    ''' current throw, and the scores. The rules are tried from top to bottom and the first that
    ''' matches decides.
    ''' </summary>
    Private Function AILogic() As String
        Dim intNbrDiceRoll As Integer
        Dim intHighestScore As Integer
        Dim decCurrentRisk As Decimal
        Const RiskPerDie As Decimal = 0.333333333333333D
        Dim intRollTotal As Integer
        Dim i As Integer
        Dim RandomNbr As Integer

        ' Counted before the CalcDice call below, which on this computer turn marks the scoring
        ' dice held.
        intNbrDiceRoll = 6 - CountDiceHold()
        intHighestScore = intPlayerScores(1)
        intRollTotal = intTurnTotal + CalcDice(0)
        decCurrentRisk = intNbrDiceRoll * RiskPerDie

        'Determine highest score (if applicable)
        For i = 1 To intPlayers
            If intPlayerScores(i) > intHighestScore Then
                intHighestScore = intPlayerScores(i)
            End If
        Next
        'Case 1 Force Roll.  All dice free or all dice held
        If intNbrDiceRoll = 6 Or intNbrDiceRoll = 0 Then
            ' 6 free means nothing is held yet, as at the start of a turn; 0 free means every die
            ' is held, and RollDice then throws all six again.
            Return "ROLL"

        ElseIf intNbrDiceRoll > 3 Or (bolPlayerEntry(intPlayerTurn) = False And intRollTotal < scStartGame) Then
            ' With four or more dice left, or before the player has enough to enter, it always
            ' throws.
            Return "ROLL"

            'Case 2 End Game, check against highest player score or the end game score
        ElseIf intRollTotal + intPlayerScores(intPlayerTurn) > Math.Max(intHighestScore, scGameOver) And bolPlayerEntry(intPlayerTurn) Then
            ' Passes when banking would put it above both the current leader and the target score.
            Return "PASS"

            'Case 3 Last Turn and behind the leading score: keep rolling
        ElseIf bolLastTurn = True And intPlayerScores(intPlayerTurn) < intHighestScore Then
            ' On the last round a computer that is behind keeps throwing rather than settling for
            ' second place.
            Return "ROLL"

            'Case 5 Starting game - Has the minimum score or above been acheived for player to enter
            ' the game.
        ElseIf intRollTotal >= scStartGame And bolPlayerEntry(intPlayerTurn) = False Then
            ' Banks as soon as the entry threshold is reached.
            Return "PASS"

            'Case 6 If current turn total is over 1000, pass.
        ElseIf intRollTotal > 1000 Then
            ' Any turn worth more than 1000 is banked.
            Return "PASS"
            ' If farkle count is not reset, pass to stop risk from adding up
        ElseIf bolResetFarkleCount = False And intNbrDiceRoll <= 2 Then
            ' Without the count reset a farkle adds to the count whatever happens, so it stops
            ' once two or fewer dice are left.
            Return "PASS"

            ' If reset farkle count then stop if final one before 3rd farkle
        ElseIf bolResetFarkleCount = True And intPlayerFarkles(intPlayerTurn) = 2 Then
            ' With the count reset on, two farkles already counted make it bank rather than risk
            ' the third.
            Return "PASS"
        Else
            'Make a random decision
            'Account for number of dice rolling to add risk over time.

            'Use a random number from 0 to 2 to get past strangle hold pattern
            '  such as rolling or passing due to decCurrentRisk never reaching 2
            RandomNbr = Random(3) - 1
            ' Here 1 to 3 dice are free. With 3 free the risk is about 1, so RandomNbr 1 or 2
            ' passes 2 and it throws two times in three; with 2 or 1 free only RandomNbr 2 passes
            ' 2, so it throws one time in three.
            If decCurrentRisk + RiskPerDie + RandomNbr > 2 Then
                Return "ROLL"
            Else : Return "PASS"
            End If
        End If

    End Function

    ''' <summary>
    ''' Styles passed on to the cMsgBox dialog; PASS, Farkle and GameOver each pick the one for
    ''' their message.
    ''' </summary>
    Enum gMsgStyle
        Exclamation = 1
        Information = 2
        OkCancel = 3
        Farkle = 4
        Winner = 5
    End Enum

    ''' <summary>
    ''' Shows the cMsgBox dialog modally at the fixed point (4, 236) with the text and style, then
    ''' disposes it, so game code waits until the player closes it.
    ''' </summary>
    Private Sub gMsgBox(ByVal strMessage As String, Optional ByVal MsgStyle As gMsgStyle = gMsgStyle.Information)
        Dim cMB As New cMsgBox
        cMB.Location = New System.Drawing.Point(4, 236)
        cMB.BoxStyle = MsgStyle
        cMB.TextBox1.Text = strMessage
        cMB.ShowDialog()
        cMB.Dispose()
    End Sub
End Class
