' Provides drawing and menu helpers for the module COMMUN. Images behind a PictureBox, Panel or
' Form carry a Picture_VB6Data object in their Tag that holds a scale rectangle, a scale mode and
' a current text position. The getImageFrom* routines create or resize these images and attach the
' Tag. DrawText and DrawTextEx draw at the stored position and then move it, using getTextHeight
' and getTextWidth, which convert pixel sizes through transformFromPixelsX/Y. The other routines
' collect child controls, pad ListView sub-items, set the cursor on open forms, and fill
' MainForm's help and consult menus, passing a running entry index through Aj_mnuAide and
' Aj_mnuConsult.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Reflection.Assembly
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Runtime.InteropServices
Imports System.Security
Imports SWD = System.Windows.Forms.DialogResult
Imports Microsoft.Win32
Imports System.Drawing.Imaging

Partial Module COMMUN


    ''' <summary>
    ''' Converts a horizontal pixel value into the image's coordinate system. Without a custom
    ''' scale, the value is divided by a multiplier chosen from ScaleMode and passed to
    ''' PixelsToTwipsX. With a custom scale, the value is clamped to the image width and mapped
    ''' linearly onto Scale_xmin..Scale_xmax. bIgnoreOffset returns a length instead of a position,
    ''' which is how the text-measuring functions use it.
    ''' </summary>
    Public Function transformFromPixelsX( ByRef img As Image, ByVal x1 As Single, Optional ByVal bIgnoreOffset As Boolean = False ) As Single
        ' img.Tag must hold a Picture_VB6Data, as the getImageFrom* routines attach; any other
        ' object makes the cast fail.
        With CType( img.Tag, Picture_VB6Data )

            If Not .ScaleChanged Then
                Dim multiplier As Single = 1.0F
                ' Modes 2, 4, 5 and 7 have no statement of their own, so they keep the multiplier
                ' of 1 set just above, like user mode and unknown modes.
                Select Case .ScaleMode
                    Case 1      'user
                        multiplier = 1.0F
                    Case 2      'Point
                    Case 3      'Twip
                        multiplier = VB6.Support.TwipsToPixelsX( 1 )
                    Case 4      'point
                    Case 5      'Char
                    Case 6      'Millimeter
                        multiplier = 56.692944F
                    Case 7      'Centimeter
                    Case Else
                        multiplier = 1.0F
                End Select
                ' Example: in mode 1 the multiplier is 1, so 10 pixels come back as
                ' PixelsToTwipsX(10).
                Return VB6.Support.PixelsToTwipsX( x1 / multiplier )
            Else
                ' Clamping keeps positions outside the bitmap at the scale edges, so with a custom
                ' scale the result stays within Scale_xmin..Scale_xmax.
                If x1 < 0 Then x1 = 0
                If x1 > img.Width Then x1 = img.Width
                ' Example: with width 200 and x1 = 50, the value is 25 percent. With Scale_xmin
                ' 100 and Scale_xmax 300, the position is 100 + 25 * 200 / 100 = 150, while
                ' bIgnoreOffset yields the length 50.
                Dim x1_percent As Double = ( x1 / img.Width ) * 100
                If bIgnoreOffset Then
                    Return x1_percent * ( .Scale_xmax - .Scale_xmin ) / 100
                Else
                    Return .Scale_xmin + x1_percent * ( .Scale_xmax - .Scale_xmin ) / 100
                End If
            End If
        End With

    End Function

    ''' <summary>
    ''' Vertical counterpart of transformFromPixelsX. It uses the image height, the Y conversion
    ''' helpers and Scale_ymin..Scale_ymax, with the same clamping and the same meaning for
    ''' bIgnoreOffset.
    ''' </summary>
    Public Function transformFromPixelsY( ByRef img As Image, ByVal y1 As Single, Optional ByVal bIgnoreOffset As Boolean = False ) As Single
        With CType( img.Tag, Picture_VB6Data )
            If Not .ScaleChanged Then
                Dim multiplier As Single = 1.0F
                Select Case .ScaleMode
                    Case 1      'user
                        multiplier = 1.0F
                    Case 2      'Point
                    Case 3      'Twip
                        multiplier = VB6.Support.TwipsToPixelsY( 1 )
                    Case 4      'point
                    Case 5      'Char
                    Case 6      'Millimeter
                        multiplier = 56.692944F
                    Case 7      'Centimeter
                    Case Else
                        multiplier = 1.0F
                End Select
                Return VB6.Support.PixelsToTwipsY( y1 / multiplier )
            Else
                ' Example: with height 100, y1 = 120 is clamped to 100, which is 100 percent. The
                ' result is then Scale_ymax, or the full span Scale_ymax - Scale_ymin when
                ' bIgnoreOffset is set.
                If y1 < 0 Then y1 = 0
                If y1 > img.Height Then y1 = img.Height
                Dim y1_percent As Double = ( y1 / img.Height ) * 100
                If bIgnoreOffset Then
                    Return y1_percent * ( .Scale_ymax - .Scale_ymin ) / 100
                Else
                    Return .Scale_ymin + y1_percent * ( .Scale_ymax - .Scale_ymin ) / 100
                End If
            End If
        End With

    End Function

    ''' <summary>
    ''' Stores a user scale rectangle in the image's Tag through late binding, which Option Strict
    ''' Off allows. Only the four bounds are written. transformFromPixelsX/Y read them only when
    ''' ScaleChanged is true, and this sub leaves ScaleChanged as it was.
    ''' </summary>
    Public Sub SetImageScale( ByRef img As Image, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single )
        'Retrieve Picture_VB6Data object
        Dim p As Object = img.Tag

        p.Scale_xmin = x1
        p.Scale_ymin = y1
        p.Scale_xmax = x2
        p.Scale_ymax = y2
    End Sub

    ''' <summary>
    ''' Measures the height of a text in the image's units. A Nothing image returns Nothing, which
    ''' becomes 0 as a Single. An empty text uses the font height instead of a measured size, so a
    ''' line break after an empty string still moves down one line.
    ''' </summary>
    Public Function getTextHeight( ByRef img As Image, ByVal txt As String, ByVal ctrlFont As Font ) As Single
        If IsNothing( img ) Then Return Nothing
        If txt = "" Then
            Return transformFromPixelsY( img, ctrlFont.Height, True )
        Else
            ' The Graphics is built on the image itself, so the measurement uses that bitmap; it
            ' is disposed right after measuring.
            Dim g As Graphics = Graphics.FromImage( img )
            Dim size As SizeF = New SizeF
            size = g.MeasureString( txt, ctrlFont )
            g.Dispose()
            ' True asks for a length, so Scale_ymin is not added to the height.
            Return transformFromPixelsY( img, size.Height, True )
        End If
    End Function

    ''' <summary>
    ''' Width counterpart of getTextHeight. It measures with MeasureString on the image and converts
    ''' the pixel width as a length through transformFromPixelsX. Unlike getTextHeight, it has no
    ''' special case for an empty text.
    ''' </summary>
    Public Function getTextWidth( ByRef img As Image, ByVal txt As String, ByVal ctrlFont As Font ) As Single
        If IsNothing( img ) Then Return Nothing

        Dim g As Graphics = Graphics.FromImage( img )
        Dim size As SizeF = New SizeF
        size = g.MeasureString( txt, ctrlFont )
        g.Dispose()
        Return transformFromPixelsX( img, size.Width, True )
    End Function


    ''' <summary>
    ''' Draws text on the image behind a PictureBox, Panel or Form, at the position stored in the
    ''' image's Tag, then moves that position on. With newLine, X returns to 0 and Y moves down one
    ''' text height; otherwise X moves right by the text width. For any other control type no image
    ''' is obtained, and the sub returns without drawing.
    ''' </summary>
    Public Sub DrawText( ByRef ctrl As Control, Optional ByVal txt As String = "", Optional ByVal newLine As Boolean = True, Optional ByVal dAngle As Single = 0, Optional ByVal nColor As Integer = -1 )
        Dim img As Image = Nothing

        ' Creates the bitmap and its Picture_VB6Data tag when the control has none yet, so the
        ' first call on a new control works.
        getImageFromControl( ctrl, img )
        If IsNothing( img ) Then Exit Sub

        If txt <> "" Then
            Dim ctrlFont As Font = ctrl.Font
            Dim brush As New SolidBrush( ColorTranslator.FromOle( nColor ) )
            Dim g As Graphics = Graphics.FromImage( img )
            ' The transform is reset, moved to the stored position converted to pixels, then
            ' rotated by dAngle degrees. Drawing at 0,0 therefore turns the text around its own
            ' starting point.
            g.ResetTransform()
            g.TranslateTransform(transformToPixelsX(img, img.Tag.CurrentX), transformToPixelsY(img, img.Tag.CurrentY))
            g.RotateTransform( dAngle )
            ' -1 is the default that means "use the control's ForeColor". The brush is first built
            ' from FromOle(-1) and then given the ForeColor here.
            If nColor = -1 Then brush.Color = ctrl.ForeColor
            g.DrawString( txt, ctrlFont, brush, 0, 0 )
            brush.Dispose()
            g.Dispose()
        End If

        ' The position update also runs for an empty text, so DrawText(ctrl) with no text acts as
        ' a line feed of one font height. A new line sets CurrentX to 0, not to Scale_xmin.
        With CType( img.Tag, Object )

            If newLine Then
                .CurrentX = 0
                .CurrentY = .CurrentY + getTextHeight( img, txt, ctrl.Font )
            Else
                .CurrentX = .CurrentX + getTextWidth( img, txt, ctrl.Font )
            End If


        End With

    End Sub


    ''' <summary>
    ''' Draws and moves the position the same way as DrawText, but on an image given directly, with
    ''' an explicit font and Color and no ForeColor fallback. The image's Tag must already be a
    ''' Picture_VB6Data.
    ''' </summary>
    Public Sub DrawTextEx( ByRef img As Image, ByVal ctrlFont As Font, ByVal nColor As Color, Optional ByVal txt As String = "", Optional ByVal newLine As Boolean = True, Optional ByVal dAngle As Single = 0 )
        If IsNothing( img ) Then Exit Sub

        ' The Tag is cast once into p, so the position update below writes to the same object that
        ' the drawing step read.
        Dim p As Picture_VB6Data = CType( img.Tag, Picture_VB6Data )

        If txt <> "" Then
            Dim brush As New SolidBrush( nColor )
            Dim g As Graphics = Graphics.FromImage( img )
            g.ResetTransform()
            g.TranslateTransform(transformToPixelsX(img, p.CurrentX), transformToPixelsY(img, p.CurrentY))
            g.RotateTransform( dAngle )
            g.DrawString( txt, ctrlFont, brush, 0, 0 )
            brush.Dispose()
            g.Dispose()
        End If

        With p
            If newLine Then
                .CurrentX = 0
                .CurrentY = .CurrentY + getTextHeight( img, txt, ctrlFont )
            Else
                .CurrentX = .CurrentX + getTextWidth( img, txt, ctrlFont )
            End If
        End With
    End Sub


    ''' <summary>
    ''' Returns through img the bitmap behind a PictureBox (its Image) or a Panel or Form (its
    ''' BackgroundImage). When there is none, it creates one at the control's size with a new
    ''' Picture_VB6Data tag. With bResizeImg, an existing image is replaced by a blank bitmap of the
    ''' current size. Its tag, and so its scale and current position, is kept, but the old pixels
    ''' are lost. For other control types img is left unchanged.
    ''' </summary>
    Public Sub getImageFromControl( ByVal ctrl As Control, ByRef img As Image, Optional ByVal bResizeImg As Boolean = False )
        Dim w As Integer = ctrl.Width
        Dim h As Integer = ctrl.Height

        ' A zero or negative size would make the Bitmap constructor fail, so a minimum of 5 by 5
        ' pixels is used.
        If w <= 0 Then w = 5
        If h <= 0 Then h = 5
        Dim tmp_bck As Picture_VB6Data

        If TypeOf ctrl Is PictureBox Then
            With CType( ctrl, PictureBox )
                If IsNothing( .Image ) Then
                    .Image = New Drawing.Bitmap( w, h )
                    .Image.Tag = New Picture_VB6Data
                Else
                    If bResizeImg Then
                        ' The tag is read before Dispose, so it can be attached again to the
                        ' replacement bitmap.
                        tmp_bck = CType( .Image.Tag, Picture_VB6Data ) 'sauvegarde du Tag
                        .Image.Dispose()
                        .Image = New Drawing.Bitmap( w, h )
                        .Image.Tag = tmp_bck
                    End If
                End If
                img = .Image
            End With
        ElseIf TypeOf ctrl Is Panel Then
            With CType( ctrl, Panel)
                If IsNothing( .BackgroundImage ) Then
                    .BackgroundImage = New Drawing.Bitmap( w, h )
                    .BackgroundImage.Tag = New Picture_VB6Data
                Else
                    If bResizeImg Then
                        tmp_bck = CType( .BackgroundImage.Tag, Picture_VB6Data ) 'sauvegarde du Tag
                        .BackgroundImage.Dispose()
                        .BackgroundImage = New Drawing.Bitmap( w, h )
                        .BackgroundImage.Tag = tmp_bck 'sauvegarde du Tag original
                    End If
                End If
                img = .BackgroundImage
            End With
        ElseIf TypeOf ctrl Is Form Then
            With CType( ctrl, Form )
                If IsNothing( .BackgroundImage ) Then
                    .BackgroundImage = New Drawing.Bitmap( w, h )
                    .BackgroundImage.Tag = New Picture_VB6Data
                Else
                    If bResizeImg Then
                        tmp_bck = CType( .BackgroundImage.Tag, Picture_VB6Data ) 'sauvegarde du Tag
                        .BackgroundImage.Dispose()
                        .BackgroundImage = New Drawing.Bitmap( w, h )
                        .BackgroundImage.Tag = tmp_bck 'sauvegarde du Tag original
                    End If
                End If
                img = .BackgroundImage
            End With
        End If

    End Sub


    ''' <summary>
    ''' Same logic as the PictureBox branch of getImageFromControl, for callers that already hold a
    ''' PictureBox.
    ''' </summary>
    Public Sub getImageFromPictureBox( ByVal pic As PictureBox, ByRef img As Image, Optional ByVal bResizeImg As Boolean = False )
        Dim w As Integer
        Dim h As Integer
        Dim tmp_bck As Picture_VB6Data

        With pic
            w = .Width
            h = .Height
            If w <= 0 Then w = 5
            If h <= 0 Then h = 5

            If IsNothing( .Image ) Then
                .Image = New Drawing.Bitmap( w, h )
                .Image.Tag = New Picture_VB6Data
            Else
                If bResizeImg Then
                    tmp_bck = CType( .Image.Tag, Picture_VB6Data ) 'sauve Tag
                    .Image.Dispose()
                    .Image = New Drawing.Bitmap( w, h )
                    .Image.Tag = tmp_bck 'restore Tag
                End If
            End If
            img = .Image
        End With

    End Sub

    ''' <summary>
    ''' Same logic as the Panel branch of getImageFromControl, working on BackgroundImage.
    ''' </summary>
    Public Sub getImageFromPanel( ByVal panel1 As Panel, ByRef img As Image, Optional ByVal bResizeImg As Boolean = False )
        Dim w As Integer
        Dim h As Integer
        Dim tmp_bck As Picture_VB6Data

        With panel1
            w = .Width
            h = .Height
            If w <= 0 Then w = 5
            If h <= 0 Then h = 5

            If IsNothing( .BackgroundImage ) Then
                .BackgroundImage = New Drawing.Bitmap( w, h )
                .BackgroundImage.Tag = New Picture_VB6Data
            Else
                If bResizeImg Then
                    tmp_bck = CType( .BackgroundImage.Tag, Picture_VB6Data ) 'sauvegarde du Tag
                    .BackgroundImage.Dispose()
                    .BackgroundImage = New Drawing.Bitmap( w, h )
                    .BackgroundImage.Tag = tmp_bck  'sauvegarde du Tag original
                End If
            End If
            img = .BackgroundImage
        End With

    End Sub

    ''' <summary>
    ''' Same logic as the Form branch of getImageFromControl; the form's Width and Height size the
    ''' bitmap.
    ''' </summary>
    Public Sub getImageFromForm( ByVal frm As Form, ByRef img As Image, Optional ByVal bResizeImg As Boolean = False )
        Dim w As Integer
        Dim h As Integer
        Dim tmp_bck As Picture_VB6Data

        With frm
            w = .Width
            h = .Height
            If w <= 0 Then w = 5
            If h <= 0 Then h = 5

            If IsNothing( .BackgroundImage ) Then
                .BackgroundImage = New Drawing.Bitmap( w, h )
                .BackgroundImage.Tag = New Picture_VB6Data
            Else
                If bResizeImg Then
                    tmp_bck = CType( .BackgroundImage.Tag, Picture_VB6Data ) 'sauvegarde du Tag
                    .BackgroundImage.Dispose()
                    .BackgroundImage = New Drawing.Bitmap( w, h )
                    .BackgroundImage.Tag = tmp_bck  'sauvegarde du Tag original
                End If
            End If
            img = .BackgroundImage
        End With

    End Sub

    ''' <summary>
    ''' Appends every descendant of ctrl to controlArray, depth first, each parent before its own
    ''' children. The caller must pass an array with at least one slot. When slot 0 is Nothing, the
    ''' first child fills the last slot, which is slot 0 for a one-element array. Each later child
    ''' grows the array by one with ReDim Preserve. Example: a form holding a panel with two
    ''' buttons, then a label, yields panel, button, button, label. A control with no children
    ''' leaves the array untouched.
    ''' </summary>
    Public Sub getAllChildControls( ByRef ctrl As Control, ByRef controlArray() As Control )
        For Each c As Control In ctrl.Controls
            If IsNothing( controlArray( 0 ) ) Then
                controlArray( UBound( controlArray ) ) = c
            Else
                ReDim Preserve controlArray( UBound( controlArray ) + 1 )
                controlArray( UBound( controlArray ) ) = c
            End If
            If c.HasChildren Then
                ' The same array is passed by reference, so nested calls keep appending after the
                ' entries already collected.
                getAllChildControls( c, controlArray )
            End If
        Next
    End Sub

    ''' <summary>
    ''' Pads the sub-item collection until it holds nucol entries, so later code can address
    ''' sub-items by column index. Example: with 2 sub-items (the item text counts as the first) and
    ''' nucol 5, empty sub-items are inserted at positions 2, 3 and 4. When Count already reaches
    ''' nucol, nothing is added.
    ''' </summary>
    Public Sub FillListViewSubItemsWithEmptyItems( ByRef itm As ListViewItem, ByVal nucol As Integer )
        With itm.SubItems
            Dim i As Short = .Count

            ' The loop variable starts at the current Count, so each insertion lands at the end of
            ' the collection.
            For i = i To nucol - 1
                .Insert( i, New ListViewItem.ListViewSubItem( Nothing, "" ) )
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sets the cursor on every form listed in Application.OpenForms at the time of the call.
    ''' </summary>
    Public Sub SetCurrentCursor( ByVal cursor As Cursor )
        Dim i As Short
        With Application.OpenForms
            For i = 0 To .Count - 1
                .Item( i ).Cursor = cursor
            Next
        End With
    End Sub


    ''' <summary>
    ''' Procédure d'initialisation du menu d'aide
    ''' </summary>
    Public Sub Ini_MnuAide()
        ' i starts at 0, and Aj_mnuAide advances it after each entry, so entries are created in
        ' the order of the calls below. Numeric captions such as CStr(-864) and captions with #-n#
        ' markers are passed unchanged to createMenuItems.
        Dim i As Short
        Dim CAPTION As String
        Dim action As String
        ' car receives the index of each created entry, through Aj_mnuAide's ByRef IndeX
        ' parameter.
        Dim car As Byte
        CAPTION = CStr( -864 )
        action = "AIDE_SOMMAIRE"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "Liste raccourcis"
        action = "LST_SHORTS"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "-"
        action = ""
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "www... WELVIDEX"
        action = "WWW.WELVIDEX"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "www... MELODY"
        action = "WWW.MELODY"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "www... Avantages"
        action = "WWW.AVANTAGES"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "www... Forum MELODY"
        action = "WWW.FORUM.MELODY"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "-"
        action = ""
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "Purger étude"
        action = "CLEAN_PROJECT"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "#-1006# #-1007#"
        action = "SENDTO"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = CStr( -1104 )
        action = "REMOTE_CONTROL.BAT"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "-"
        action = ""
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "www... #-810# MELODY"
        action = "WWW.DEMO.ML"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "www... #-810# #-811#"
        action = "WWW.DEMO.AS"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "www... #-810# #-812#"
        action = "WWW.DEMO.AD"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )


        CAPTION = "www... #-810#"
        action = "WWW.DEMO"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = "-"
        action = ""
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = CStr( -995 )
        action = "LIVEUPDATE.CHECKNOW"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        CAPTION = CStr( -996 )
        action = "LIVEUPDATE.SWITCH.CHECK"
        ' indexMenuFlashInfo is passed by reference in place of car, so it ends up holding this
        ' entry's position. The next entry is created right after it, at indexMenuFlashInfo + 1.
        Aj_mnuAide( i, CAPTION, action, indexMenuFlashInfo )

        CAPTION = CStr( -997 )
        action = "LIVEUPDATE.SWITCH.DISPLAY"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        ' The check marks are set only after both switch entries exist. They are read by position,
        ' indexMenuFlashInfo and indexMenuFlashInfo + 1, so those two entries must stay adjacent
        ' and in this order. ExecFlashUpdateCommand supplies each Checked value.
        With MainForm.mnuHLP.DropDownItems
            CType( .Item( indexMenuFlashInfo + 0 ), ToolStripMenuItem ).Checked = ExecFlashUpdateCommand( "LIVEUPDATE.GET.CHECK" )
            CType( .Item( indexMenuFlashInfo + 1 ), ToolStripMenuItem ).Checked = ExecFlashUpdateCommand( "LIVEUPDATE.GET.DISPLAY" )
        End With

        CAPTION = "-"
        action = ""
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

        ' The About caption ends with the value titre_prog holds when the menu is built.
        CAPTION = "#-813# " & titre_prog
        action = "ABOUT"
        car = 0
        Aj_mnuAide( i, CAPTION, action, car )

    End Sub

    ''' <summary>
    ''' Procedure ajoute un entrée au menu d' aide
    ''' </summary>
    ''' <param name="i">Indice de chargement du menu</param>
    ''' <param name="caption">Etiquette de l' entrée</param>
    ''' <param name="COMMANDE">Commande à exécuter en cas de clic sur l' entrée</param>
    ''' <param name="IndeX">Reçoit l'indice de l'entrée créée</param>
    Public Sub Aj_mnuAide( ByRef i As Short,
                           ByRef caption As String,
                           Optional ByRef COMMANDE As String = "",
                           Optional ByRef IndeX As Byte = 0 )
        ' IndeX is set before i is incremented, so it receives the position of the entry being
        ' added. Because IndeX is a Byte, an index above 255 would overflow on this conversion.
        IndeX = i
        With MainForm

            ' Here createMenuItems receives 0 as its last argument, whereas Aj_mnuConsult passes
            ' the position of _mnuconsult_0.
            createMenuItems( .mnuHLP, i, caption, COMMANDE, 0 )
            i = i + 1

        End With
    End Sub


    ''' <summary>
    ''' Procedure d'initialisation du menu consulter
    ''' </summary>
    Public Sub Ini_mnuConsult()
        ' i starts at 0, and Aj_mnuConsult advances it after each entry. In the first call CAPTION
        ' holds the label and action the command. In every later call the two are the other way
        ' round: the variable named action fills the caption parameter and CAPTION fills COMMANDE.
        Dim i As Short
        'Profiles
        Dim CAPTION As String
        Dim action As String

        ' Nothing in this block is added when rac is "MX". Within it, CONSULT_RAIL also needs ML,
        ' RL or MB, CONSULT_TOLES and CONSULT_TRUSQL need ML or BL, and the CONSULT_REGION_*
        ' entries need ML. The web links, statistics and yearly entries that follow are added for
        ' every rac value.
        If rac <> "MX" Then

            CAPTION = "Profilés"
            action = "CONSULT_PROF"
            Aj_mnuConsult( i, CAPTION, action )

            action = CStr( -549 )
            CAPTION = "CONSULT_MAT"
            Aj_mnuConsult( i, action, CAPTION )

            action = CStr( -551 )
            CAPTION = "CONSULT_REV"
            Aj_mnuConsult( i, action, CAPTION )

            'Rails
            If rac = "ML" Or rac = "RL" Or rac = "MB" Then
                action = "Rails"
                CAPTION = "CONSULT_RAIL"
                Aj_mnuConsult( i, action, CAPTION )
            End If


            'Tôles
            If rac = "ML" Or rac = "BL" Then
                action = "Tôles"
                CAPTION = "CONSULT_TOLES"
                Aj_mnuConsult( i, action, CAPTION )
                action = "Détails de cornières"
                CAPTION = "CONSULT_TRUSQL"
                Aj_mnuConsult( i, action, CAPTION )
            End If

            If rac = "ML" Then
                'carte sismique france
                action = "-"
                CAPTION = ""
                Aj_mnuConsult( i, action, CAPTION )
                action = "Carte Sismique PS92"
                CAPTION = "CONSULT_REGION_PS92"
                Aj_mnuConsult( i, action, CAPTION )
                action = "Carte Sismique EC8"
                CAPTION = "CONSULT_REGION_EC8"
                Aj_mnuConsult( i, action, CAPTION )
                'carte de neige
                action = "Carte Neige 2009 ou EC1"
                CAPTION = "CONSULT_REGION_EC1N"
                Aj_mnuConsult( i, action, CAPTION )
                'carte de vent
                action = "Carte Vent 2009 ou EC1"
                CAPTION = "CONSULT_REGION_EC1V"
                Aj_mnuConsult( i, action, CAPTION )
            End If

            action = "-"
            CAPTION = ""
            Aj_mnuConsult( i, action, CAPTION )

            action = CStr( -614 )
            CAPTION = "HASP_INFO"
            Aj_mnuConsult( i, action, CAPTION )

        End If 'rac <> "MX" then

        'liens Web
        action = "www... avantages"
        CAPTION = "WWW.AVANTAGES"
        Aj_mnuConsult( i, action, CAPTION )
        action = "www... #-810#"
        CAPTION = "WWW.DEMO"
        Aj_mnuConsult( i, action, CAPTION )
        action = "www... Forum MELODY"
        CAPTION = "WWW.FORUM.MELODY"
        Aj_mnuConsult( i, action, CAPTION )

        action = "-"
        CAPTION = ""
        Aj_mnuConsult( i, action, CAPTION )

        action = CStr( -503 )
        CAPTION = "CONSULT_STATS"
        Aj_mnuConsult( i, action, CAPTION )
        action = "#-387# #-503#"
        CAPTION = "SUPPR_STATS"
        Aj_mnuConsult( i, action, CAPTION )

        action = "-"
        CAPTION = ""
        Aj_mnuConsult( i, action, CAPTION )

        ' The yearly entries subtract 0, 1 or 2 from nAnnee, so changing this one value shifts
        ' every label and command together. For example, with nAnnee = N, the first entry's
        ' command is HIS_N and the last one's is VERSION_(N-1).
        Dim nAnnee As Short = 2014

        action = "Améliorations " & CStr( nAnnee - 0 )
        CAPTION = "HIS_" & CStr( nAnnee - 0 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "Améliorations " & CStr( nAnnee - 1 )
        CAPTION = "HIS_" & CStr( nAnnee - 1 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "Améliorations communes " & CStr( nAnnee - 0 )
        CAPTION = "HIS_CMN_" & CStr( nAnnee - 0 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "Améliorations communes " & CStr( nAnnee - 1 )
        CAPTION = "HIS_CMN_" & CStr( nAnnee - 1 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "Corrections " & CStr( nAnnee - 1 )
        CAPTION = "BUG_" & CStr( nAnnee - 1 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "Corrections " & CStr( nAnnee - 2 )
        CAPTION = "BUG_" & CStr( nAnnee - 2 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "Corrections communes " & CStr( nAnnee - 1 )
        CAPTION = "BUG_CMN_" & CStr( nAnnee - 1 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "Corrections communes " & CStr( nAnnee - 2 )
        CAPTION = "BUG_CMN_" & CStr( nAnnee - 2 )
        Aj_mnuConsult( i, action, CAPTION )

        action = "#-933# " & CStr( nAnnee )
        CAPTION = "VERSION_" & CStr( nAnnee )
        Aj_mnuConsult( i, action, CAPTION )

        action = "#-933# " & CStr( nAnnee - 1 )
        CAPTION = "VERSION_" & CStr( nAnnee - 1 )
        Aj_mnuConsult( i, action, CAPTION )

    End Sub

    ''' <summary>
    ''' Procedure ajoute un entrée au menu consulter
    ''' </summary>
    ''' <param name="i">Indice de chargement du menu</param>
    ''' <param name="caption">Etiquette de l' entrée</param>
    ''' <param name="COMMANDE">Commande à exécuter en cas de clic sur l' entrée</param>
    Public Sub Aj_mnuConsult( ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "" )

        With MainForm

            ' The insert position given to createMenuItems is the current index of _mnuconsult_0
            ' among mnuConsulter's drop-down items. IndexOf yields -1 if that item is not in the
            ' collection.
            createMenuItems( .mnuConsulter, i, caption, COMMANDE, .mnuConsulter.DropDownItems.IndexOf( ._mnuconsult_0 ) )
            i = i + 1

        End With

    End Sub

End Module
