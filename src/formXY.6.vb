Imports DTI.ImageMan.Codecs
Imports DTI.ImageMan
Imports System.Runtime.InteropServices
Partial Public Class formXY
    Inherits System.Windows.Forms.Form

Private Sub PBCreateMainBitmapTest()
    On Error GoTo MemoryAlert
    ' A size no larger than the last one that passed the test skips the test and builds the main
    ' bitmap at once. Both sides are always evaluated.
    If PictureBoxXYMain.ClientSize.Width <= iTestMemoryWidth And PictureBoxXYMain.ClientSize.Height <= iTestMemoryHeight Then
        PBCreateMainBitmap()
        Exit Sub
    End If
    Dim pbBitmapTest As New PictureBox 'Here we are Testing with PictureBox
    pbBitmapTest.BackColor = Me.BackColor
    ' The test box sits 10 pixels in from the bottom right corner of the form's client area.
    pbBitmapTest.Location = New Point(Me.ClientSize.Width - 10, Me.ClientSize.Height - 10)
    pbBitmapTest.Visible = True
    Me.Controls.Add(pbBitmapTest)
    ' The test asks for 2.5 times the main picture size, e.g. 800x600 becomes 2000x1500. The
    ' Double result is rounded when stored.
    pbBitmapTest.Width = PictureBoxXYMain.ClientSize.Width * 2.5
    pbBitmapTest.Height = PictureBoxXYMain.ClientSize.Height * 2.5
    gphDirectTest = pbBitmapTest.CreateGraphics
    ' Allocating this bitmap is the real memory test. A failure here or in Graphics.FromImage
    ' jumps to MemoryAlert.
    bmpPersistTest = New Bitmap(pbBitmapTest.ClientSize.Width, pbBitmapTest.ClientSize.Height)
    gphPersistTest = Graphics.FromImage(bmpPersistTest)
    gphPersistTest.Clear(pbBitmapTest.BackColor)
    pbBitmapTest.Image = bmpPersistTest
    'Test our ability to create a very large bitmap for MS Purposes
    If Not Me.bmpPersistTest Is Nothing Then bmpPersistTest.Dispose()
    If Not Me.gphPersistTest Is Nothing Then gphPersistTest.Dispose()
    If Not Me.gphDirectTest Is Nothing Then gphDirectTest.Dispose()
    If Not pbBitmapTest.Image Is Nothing Then
        pbBitmapTest.Image.Dispose()
        pbBitmapTest.Image = Nothing
    End If
    Me.Controls.Remove(pbBitmapTest)
    pbBitmapTest.Dispose()
    ' Recording the passed size lets later calls at this size or smaller skip the test.
    iTestMemoryWidth = PictureBoxXYMain.ClientSize.Width
    iTestMemoryHeight = PictureBoxXYMain.ClientSize.Height
    PBCreateMainBitmap()
    Exit Sub
MemoryAlert:
    'Error catchclear all resources as shown above
    If Not Me.bmpPersistTest Is Nothing Then bmpPersistTest.Dispose()
    If Not Me.gphPersistTest Is Nothing Then gphPersistTest.Dispose()
    If Not Me.gphDirectTest Is Nothing Then gphDirectTest.Dispose()
    If Not pbBitmapTest.Image Is Nothing Then
        pbBitmapTest.Image.Dispose()
        pbBitmapTest.Image = Nothing
    End If
    cMessage = "The current Zoom Level of " & iXYViewType & "x and the current Window Size require more memory than is presently available in this portion of the application." _
               & vbNewLine & vbNewLine & "The application will Set Main Image View to... Maintain Aspect Ratio  |  1x Zoom"
    MessageBox.Show(cMessage, "Memory Status Alert", MessageBoxButtons.OK, MessageBoxIcon.Information)
    ' The error state is cleared before the fallback runs.
    Err.Clear()
    Me.Controls.Remove(pbBitmapTest)
    pbBitmapTest.Dispose()
    ' Falls back to the 1x view through the same handler as the menu item, with no sender.
    mnuXYView1_Click(Nothing, System.EventArgs.Empty)
End Sub
Private Sub PBSetPictureSize()
On Error GoTo ErrHandler
    'INITIAL PictureBox control Width and Height Setting 
    'Requires Picture Box TOp, Left, Height and Width set to 0 (Zero) or Darn Near
    'Initial bmpXY loaded and created with Graphics methods with no scaling or rotation flips.
    'This represents the ONLY method where the Panel(Scroll) are not needed but are used.
    'When cImageFile (bmpXY or emfXY) is passed here from an image load, rotate or flip preset
    'cImageFile represents 'FULL' ImageHeight and ImageWidth which are roles in determining the 
    'viewing aspect, Maintain Aspect Ratio, Fit to Window of Free Form size for our PictureBox Control.
    'Navigation wheel, arrows and scroll bars are ONLY active after iXYZoom class where greater than 1x
    'is exceeded.
    'The focus of this procedure is to establish a highest priority Width or Height based on the current
    'Display mode whether it is Maintain, Fit or Free. Then additional WIDTH or HEIGHT is sized accordingly 
    'when iXYViewType of 2, 4 or 8 is selected, predominately focused on in Free Form size.
    '100 which generally means 100% of the images actual pixel metric applied, can be modified by a zoom tool
    'that modifies the DPI MetaData either up or down. (future feature)
    'First things, this sub should not be called when no pbMainImage.image is present.

    'NEW Feature:
    'Jan 16,  2010  Added Test code to assure that the memory requirement to Size the pbControls does not exceed
    'Windows resource.  This condition if it is exceeded still has no materially impact on the [Picturebox]
    'and can continute; however if the size is dangerously close or exeeds the amount available it chokes both
    'the HDD and windows and the user experience deteriorates.  The TESTING method might apply to other areas.


    'main criteria for independent width or height exists only when say 'maintain aspectr ratio' is selected, 'fit will do
    'initially it will size to the width/height priority but if a zoom is applied one direction may extend beyond
    'screens limitations, and this will contian the other dimension to that limitaion and enable the scroll bars.
    'The following, after redefining priority above zoom value 1, gets both width and height of actual image.
    'With Width and Height Aspect being constant in all sizing modes, the remaining dimension for the
    'PictureBoxXYMain control variable is calculated.  Then Using the Spinners, LEFT and TOP defines the
    'visible areas of the bitmap.
    'The first or initial algorithm processed is in the RESET or INIT code, the next is the Localized bitmap that is being
    'viewed and the final is a Re-Init should the current localized bitmap be level 0 and a +zoom change has occurred.  Before arriving
    'at this scenario and resulting code.
    'All these code sets can usuall be combined using a more central and theretical algorythum but thats in the future depending
    'on performance gains or to simply update code.  
    If CInt(PanelXYMain.ClientSize.Width * (CDbl(iImageHeight) / CDbl(iImageWidth))) <= PanelXYMain.ClientSize.Height Then iXYViewPriority = 1
    ' Width priority (1) is used when the panel width, scaled by the image aspect, fits the panel
    ' height. Otherwise height priority (2) is used. E.g. a panel of 800x600 and an image of
    ' 1000x2000 give 800*2=1600 > 600, so priority 2. A zero image width makes CInt overflow and
    ' lands in ErrHandler.
    If CInt(PanelXYMain.ClientSize.Width * (CDbl(iImageHeight) / CDbl(iImageWidth))) > PanelXYMain.ClientSize.Height Then iXYViewPriority = 2
    'for free form now, both priorities are equal and this function must be initialized first by some royal direction
    'Then all the Picture Box Boundaries are define on X and Y coordinates.
    'Exit the entire algorithm when not necessary.
    If iXYViewType = 1 Or iXYViewType = 2 Or iXYViewType = 4 Or iXYViewType = 8 Then
        ' Only one of the two blocks runs, because the priority tests above are exact complements.
        If iXYViewPriority = 1 Then
            'WIDTH Priority
            PictureBoxXYMain.Width = Me.PanelXYMain.ClientSize.Width * iXYViewType
            PictureBoxXYMain.Height = Me.PanelXYMain.ClientSize.Width * iXYViewType * (CDbl(iImageHeight) / CDbl(iImageWidth))
            ' Offsetting by the scroll value keeps the box origin tied to the panel's current
            ' scroll position.
            PictureBoxXYMain.Left = 0 - PanelXYMain.HorizontalScroll.Value
            If PanelXYMain.ClientSize.Height - PictureBoxXYMain.ClientSize.Height > 0 Then
                ' A box shorter than the panel is centred vertically instead of scrolled, e.g.
                ' (600-400)/2 = 200.
                PictureBoxXYMain.Top = (PanelXYMain.ClientSize.Height - PictureBoxXYMain.ClientSize.Height) / 2
            Else
                PictureBoxXYMain.Top = 0 - PanelXYMain.VerticalScroll.Value
            End If
        End If
        If iXYViewPriority = 2 Then
            'Height Priority
            PictureBoxXYMain.Width = PanelXYMain.ClientSize.Height * iXYViewType * (CDbl(iImageWidth) / CDbl(iImageHeight))
            PictureBoxXYMain.Height = PanelXYMain.ClientSize.Height * iXYViewType
            If PanelXYMain.ClientSize.Width - PictureBoxXYMain.ClientSize.Width > 0 Then
                PictureBoxXYMain.Left = (PanelXYMain.ClientSize.Width - PictureBoxXYMain.ClientSize.Width) / 2
            Else
                PictureBoxXYMain.Left = 0 - PanelXYMain.HorizontalScroll.Value
            End If
            PictureBoxXYMain.Top = 0 - PanelXYMain.VerticalScroll.Value
        End If
    End If
    ' 100 means the image's own pixel size, independent of the panel.
    If iXYViewType = 100 Then
        'This is the zoom 100% assuming orientation, otherwise some zooming is necessary to get actual size
        PictureBoxXYMain.Width = iImageWidth
        PictureBoxXYMain.Height = iImageHeight
        If PanelXYMain.ClientSize.Width - PictureBoxXYMain.ClientSize.Width > 0 Then
            PictureBoxXYMain.Left = (PanelXYMain.ClientSize.Width - PictureBoxXYMain.ClientSize.Width) / 2
        Else
            PictureBoxXYMain.Left = 0 - PanelXYMain.HorizontalScroll.Value
        End If
        If PanelXYMain.ClientSize.Height - PictureBoxXYMain.ClientSize.Height > 0 Then
            PictureBoxXYMain.Top = (PanelXYMain.ClientSize.Height - PictureBoxXYMain.ClientSize.Height) / 2
        Else
            PictureBoxXYMain.Top = 0 - PanelXYMain.VerticalScroll.Value
        End If
    End If
    If iXYViewType = -1 Then
        '50% zoom out
    End If
    ' These record the final box size. For view types not handled above, the box keeps its
    ' previous size.
    iPanelWidth = PictureBoxXYMain.ClientSize.Width
    iPanelHeight = PictureBoxXYMain.ClientSize.Height
Exit Sub
ErrHandler:
    cLocation = "formXY: PBSetPictureSize"
    GeneralErrorHandler()
End Sub

End Class
