' Rescales the text of this form's message panels by dividing the font size of a fixed list of its
' controls by modGlobals.sSystemDpiRatio, in one private routine that works through the list line
' by line. Each line reads the control's present Font and replaces it with a new one of the same
' face and style. The result for a control therefore depends on the ratio and on what that
' control, or the container it inherits from, holds when its line is reached. The ratio is read
' afresh on every line, so it has to hold its final value before the routine starts, since a value
' changed during the pass would scale later lines differently. On any failure the routine stores
' its own name in the shared cLocation, calls GeneralErrorHandler and then returns to its caller
' without finishing the list.
Partial Class formXYMessages
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reduces the font of every listed control on the message panels by dividing its current size
    ''' by modGlobals.sSystemDpiRatio. The family name and style are kept. With a ratio of 1.25 a 10
    ''' pt font becomes 8 pt, and with 1.5 a 12 pt font becomes 8 pt. A ratio of 1 leaves sizes as
    ''' they are, and a ratio below 1 enlarges them.
    ''' </summary>
    Private Sub AdjustFontsDpi()
        ' Any failure jumps to Err_ and skips every remaining line. Controls already handled keep
        ' their reduced fonts and the rest keep their designer sizes, so the panels can end up
        ' with mixed sizes. Because / is floating-point division in Visual Basic, a ratio of zero
        ' raises no divide-by-zero error. It yields an infinite size, which the Font constructor
        ' rejects with an ArgumentException, as it does sizes of zero, below zero or NaN. That
        ' exception lands at Err_ on the first line.
        On Error GoTo Err_

        ' Each new size is read from the control's current font, so this routine is not
        ' idempotent. A second call divides again: at a ratio of 1.25, 10 pt becomes 8 pt and then
        ' 6.4 pt. Run it once per form instance. This Font constructor takes the size as points,
        ' so a designer font set in another unit would change by more than the ratio. A control
        ' added to any panel needs its own line here, or it keeps its designer size.
        GroupBoxXYSetColors1.Font = New System.Drawing.Font(GroupBoxXYSetColors1.Font.Name, GroupBoxXYSetColors1.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxXYSetColors1.Font.Style)
        ' GroupBoxXYSetColors1 to 3 come before LabelXYSetColors2 and the two colour buttons, so
        ' they are the containers whose new size an inheriting child of this group would pick up.
        ' At a ratio of 1.25 a 10 pt box becomes 8 pt, and a label inheriting from it then reads 8
        ' and ends at 6.4 pt.
        GroupBoxXYSetColors2.Font = New System.Drawing.Font(GroupBoxXYSetColors2.Font.Name, GroupBoxXYSetColors2.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxXYSetColors2.Font.Style)
        GroupBoxXYSetColors3.Font = New System.Drawing.Font(GroupBoxXYSetColors3.Font.Name, GroupBoxXYSetColors3.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxXYSetColors3.Font.Style)
        ' Assigning a new Font raises the control's FontChanged event. For a label with AutoSize
        ' on, it also makes the label work out its size again from the smaller text, so its bounds
        ' can shrink along with the font.
        LabelXYSetColors2.Font = New System.Drawing.Font(LabelXYSetColors2.Font.Name, LabelXYSetColors2.Font.Size / modGlobals.sSystemDpiRatio, LabelXYSetColors2.Font.Style)
        ' Name, Size and Style are all read from the same Font object, so the three arguments
        ' describe the font the button showed just before this line. This constructor does not
        ' carry over the old font's character set or vertical flag and uses its own defaults for
        ' those.
        ButtonXYSetColorsOK.Font = New System.Drawing.Font(ButtonXYSetColorsOK.Font.Name, ButtonXYSetColorsOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYSetColorsOK.Font.Style)
        ButtonXYSetColorsDefault.Font = New System.Drawing.Font(ButtonXYSetColorsDefault.Font.Name, ButtonXYSetColorsDefault.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYSetColorsDefault.Font.Style)
        ' ButtonXYSlideIconsDone is the only control of its group in the list, so it is reduced on
        ' its own; a ratio of 1.5 turns a 9 pt caption into 6 pt.
        ButtonXYSlideIconsDone.Font = New System.Drawing.Font(ButtonXYSlideIconsDone.Font.Name, ButtonXYSlideIconsDone.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYSlideIconsDone.Font.Style)
        ' No container of the begin and end group is listed, so each of its three labels and three
        ' buttons is divided once from the font it holds on entry, as long as none of them
        ' inherits from a container changed earlier in this routine.
        LabelXYBeginEnd1.Font = New System.Drawing.Font(LabelXYBeginEnd1.Font.Name, LabelXYBeginEnd1.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBeginEnd1.Font.Style)
        LabelXYBeginEnd2.Font = New System.Drawing.Font(LabelXYBeginEnd2.Font.Name, LabelXYBeginEnd2.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBeginEnd2.Font.Style)
        LabelXYBeginEnd3.Font = New System.Drawing.Font(LabelXYBeginEnd3.Font.Name, LabelXYBeginEnd3.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBeginEnd3.Font.Style)
        ' At a ratio of 1.2 a 9 pt caption becomes 7.5 pt, and at 1.75 a 14 pt caption becomes 8
        ' pt; a fixed-size button keeps its bounds and simply shows the smaller caption.
        ButtonXYBeginEndReturn.Font = New System.Drawing.Font(ButtonXYBeginEndReturn.Font.Name, ButtonXYBeginEndReturn.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYBeginEndReturn.Font.Style)
        ButtonXYBeginEndIgnore.Font = New System.Drawing.Font(ButtonXYBeginEndIgnore.Font.Name, ButtonXYBeginEndIgnore.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYBeginEndIgnore.Font.Style)
        ButtonXYBeginEndDisable.Font = New System.Drawing.Font(ButtonXYBeginEndDisable.Font.Name, ButtonXYBeginEndDisable.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYBeginEndDisable.Font.Style)
        ' Sizes need not be whole numbers: at a ratio of 1.25 a 9 pt label becomes 7.2 pt, and the
        ' new Font keeps that fractional size as given rather than rounding it.
        LabelXYTilt1.Font = New System.Drawing.Font(LabelXYTilt1.Font.Name, LabelXYTilt1.Font.Size / modGlobals.sSystemDpiRatio, LabelXYTilt1.Font.Style)
        LabelXYTilt2.Font = New System.Drawing.Font(LabelXYTilt2.Font.Name, LabelXYTilt2.Font.Size / modGlobals.sSystemDpiRatio, LabelXYTilt2.Font.Style)
        LabelXYTilt3.Font = New System.Drawing.Font(LabelXYTilt3.Font.Name, LabelXYTilt3.Font.Size / modGlobals.sSystemDpiRatio, LabelXYTilt3.Font.Style)
        LabelXYTilt4.Font = New System.Drawing.Font(LabelXYTilt4.Font.Name, LabelXYTilt4.Font.Size / modGlobals.sSystemDpiRatio, LabelXYTilt4.Font.Style)
        ' Each line reads only the Font of the control it changes, so swapping lines between
        ' controls with no parent and child link gives the same sizes; Correct, Ignore and Return
        ' could be listed in any order.
        ButtonXYTiltCorrect.Font = New System.Drawing.Font(ButtonXYTiltCorrect.Font.Name, ButtonXYTiltCorrect.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYTiltCorrect.Font.Style)
        ButtonXYTiltIgnore.Font = New System.Drawing.Font(ButtonXYTiltIgnore.Font.Name, ButtonXYTiltIgnore.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYTiltIgnore.Font.Style)
        ButtonXYTiltReturn.Font = New System.Drawing.Font(ButtonXYTiltReturn.Font.Name, ButtonXYTiltReturn.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYTiltReturn.Font.Style)
        ' Bar panel. Its three group boxes come before the radio buttons and text boxes, so the
        ' inheritance rule noted at the group boxes decides how often those are reduced.
        LabelXYBarTitle.Font = New System.Drawing.Font(LabelXYBarTitle.Font.Name, LabelXYBarTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBarTitle.Font.Style)
        ' LabelXYBar1 to 6 follow the title and come before every bar group box. A label that
        ' inherited from one of those boxes would therefore still be divided only once, from the
        ' box's unreduced size.
        LabelXYBar1.Font = New System.Drawing.Font(LabelXYBar1.Font.Name, LabelXYBar1.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBar1.Font.Style)
        LabelXYBar2.Font = New System.Drawing.Font(LabelXYBar2.Font.Name, LabelXYBar2.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBar2.Font.Style)
        LabelXYBar3.Font = New System.Drawing.Font(LabelXYBar3.Font.Name, LabelXYBar3.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBar3.Font.Style)
        LabelXYBar4.Font = New System.Drawing.Font(LabelXYBar4.Font.Name, LabelXYBar4.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBar4.Font.Style)
        LabelXYBar5.Font = New System.Drawing.Font(LabelXYBar5.Font.Name, LabelXYBar5.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBar5.Font.Style)
        LabelXYBar6.Font = New System.Drawing.Font(LabelXYBar6.Font.Name, LabelXYBar6.Font.Size / modGlobals.sSystemDpiRatio, LabelXYBar6.Font.Style)
        ' A control whose Font was never set itself returns its parent's font. If the radio
        ' buttons and text boxes below sit inside these group boxes and have no font of their own,
        ' they read the already reduced size and are divided a second time. Listing a child before
        ' its container reduces both once; listing it after reduces an inheriting child twice.
        ' Keep this in mind when reordering or adding lines anywhere in this routine.
        GroupBoxXYBar1.Font = New System.Drawing.Font(GroupBoxXYBar1.Font.Name, GroupBoxXYBar1.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxXYBar1.Font.Style)
        ' Once GroupBoxXYBar1 to 3 hold a Font set here, a later change to the form's own font no
        ' longer reaches them, nor, through them, any child that still inherits.
        GroupBoxXYBar2.Font = New System.Drawing.Font(GroupBoxXYBar2.Font.Name, GroupBoxXYBar2.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxXYBar2.Font.Style)
        GroupBoxXYBar3.Font = New System.Drawing.Font(GroupBoxXYBar3.Font.Name, GroupBoxXYBar3.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxXYBar3.Font.Style)
        ' Worked at a ratio of 1.5: a radio button with its own 12 pt font ends at 8 pt, while one
        ' inheriting from a 12 pt group box reads 8 and ends at about 5.33 pt.
        RadioButtonXYBar1.Font = New System.Drawing.Font(RadioButtonXYBar1.Font.Name, RadioButtonXYBar1.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonXYBar1.Font.Style)
        RadioButtonXYBar2.Font = New System.Drawing.Font(RadioButtonXYBar2.Font.Name, RadioButtonXYBar2.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonXYBar2.Font.Style)
        RadioButtonXYBar3.Font = New System.Drawing.Font(RadioButtonXYBar3.Font.Name, RadioButtonXYBar3.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonXYBar3.Font.Style)
        RadioButtonXYBar4.Font = New System.Drawing.Font(RadioButtonXYBar4.Font.Name, RadioButtonXYBar4.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonXYBar4.Font.Style)
        RadioButtonXYBar5.Font = New System.Drawing.Font(RadioButtonXYBar5.Font.Name, RadioButtonXYBar5.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonXYBar5.Font.Style)
        RadioButtonXYBar6.Font = New System.Drawing.Font(RadioButtonXYBar6.Font.Name, RadioButtonXYBar6.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonXYBar6.Font.Style)
        ' A single-line text box with AutoSize on takes its height from its font, so these six can
        ' also become shorter; their widths are left as they were.
        TextBoxXYBar1.Font = New System.Drawing.Font(TextBoxXYBar1.Font.Name, TextBoxXYBar1.Font.Size / modGlobals.sSystemDpiRatio, TextBoxXYBar1.Font.Style)
        TextBoxXYBar2.Font = New System.Drawing.Font(TextBoxXYBar2.Font.Name, TextBoxXYBar2.Font.Size / modGlobals.sSystemDpiRatio, TextBoxXYBar2.Font.Style)
        TextBoxXYBar3.Font = New System.Drawing.Font(TextBoxXYBar3.Font.Name, TextBoxXYBar3.Font.Size / modGlobals.sSystemDpiRatio, TextBoxXYBar3.Font.Style)
        TextBoxXYBar4.Font = New System.Drawing.Font(TextBoxXYBar4.Font.Name, TextBoxXYBar4.Font.Size / modGlobals.sSystemDpiRatio, TextBoxXYBar4.Font.Style)
        TextBoxXYBar5.Font = New System.Drawing.Font(TextBoxXYBar5.Font.Name, TextBoxXYBar5.Font.Size / modGlobals.sSystemDpiRatio, TextBoxXYBar5.Font.Style)
        TextBoxXYBar6.Font = New System.Drawing.Font(TextBoxXYBar6.Font.Name, TextBoxXYBar6.Font.Size / modGlobals.sSystemDpiRatio, TextBoxXYBar6.Font.Style)
        ' If ButtonXYBarOK and ButtonXYBarCancel lie outside the three bar group boxes, their
        ' place after the boxes has no effect and each is divided once.
        ButtonXYBarOK.Font = New System.Drawing.Font(ButtonXYBarOK.Font.Name, ButtonXYBarOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYBarOK.Font.Style)
        ButtonXYBarCancel.Font = New System.Drawing.Font(ButtonXYBarCancel.Font.Name, ButtonXYBarCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYBarCancel.Font.Style)
        ' The three LabelXYAccept labels form a run with no listed container; at a ratio of 2 a 16
        ' pt label becomes 8 pt and an 8 pt label becomes 4 pt.
        LabelXYAccept1.Font = New System.Drawing.Font(LabelXYAccept1.Font.Name, LabelXYAccept1.Font.Size / modGlobals.sSystemDpiRatio, LabelXYAccept1.Font.Style)
        LabelXYAccept2.Font = New System.Drawing.Font(LabelXYAccept2.Font.Name, LabelXYAccept2.Font.Size / modGlobals.sSystemDpiRatio, LabelXYAccept2.Font.Style)
        LabelXYAccept3.Font = New System.Drawing.Font(LabelXYAccept3.Font.Name, LabelXYAccept3.Font.Size / modGlobals.sSystemDpiRatio, LabelXYAccept3.Font.Style)
        ' Graph colour panel. The eight group boxes are changed before the label and buttons, so
        ' anything inside them that inherits its font reads the reduced size.
        GroupBoxGraphSetColors1.Font = New System.Drawing.Font(GroupBoxGraphSetColors1.Font.Name, GroupBoxGraphSetColors1.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors1.Font.Style)
        ' GroupBoxGraphSetColors2 to 8 finish the eight colour boxes. Each is divided from its own
        ' present size, so boxes that started at different sizes keep their proportions: 10 and 12
        ' pt at a ratio of 1.25 become 8 and 9.6 pt.
        GroupBoxGraphSetColors2.Font = New System.Drawing.Font(GroupBoxGraphSetColors2.Font.Name, GroupBoxGraphSetColors2.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors2.Font.Style)
        GroupBoxGraphSetColors3.Font = New System.Drawing.Font(GroupBoxGraphSetColors3.Font.Name, GroupBoxGraphSetColors3.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors3.Font.Style)
        GroupBoxGraphSetColors4.Font = New System.Drawing.Font(GroupBoxGraphSetColors4.Font.Name, GroupBoxGraphSetColors4.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors4.Font.Style)
        GroupBoxGraphSetColors5.Font = New System.Drawing.Font(GroupBoxGraphSetColors5.Font.Name, GroupBoxGraphSetColors5.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors5.Font.Style)
        GroupBoxGraphSetColors6.Font = New System.Drawing.Font(GroupBoxGraphSetColors6.Font.Name, GroupBoxGraphSetColors6.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors6.Font.Style)
        GroupBoxGraphSetColors7.Font = New System.Drawing.Font(GroupBoxGraphSetColors7.Font.Name, GroupBoxGraphSetColors7.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors7.Font.Style)
        GroupBoxGraphSetColors8.Font = New System.Drawing.Font(GroupBoxGraphSetColors8.Font.Name, GroupBoxGraphSetColors8.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSetColors8.Font.Style)
        ' LabelGraphSetColors3 is the only label of this panel in the list. If it inherits from a
        ' 10 pt colour box, a ratio of 1.25 leaves it at 6.4 pt rather than the 8 pt of a label
        ' with a font of its own.
        LabelGraphSetColors3.Font = New System.Drawing.Font(LabelGraphSetColors3.Font.Name, LabelGraphSetColors3.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphSetColors3.Font.Style)
        ButtonGraphSetColorsOK.Font = New System.Drawing.Font(ButtonGraphSetColorsOK.Font.Name, ButtonGraphSetColorsOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphSetColorsOK.Font.Style)
        ButtonGraphSetColorsDefault.Font = New System.Drawing.Font(ButtonGraphSetColorsDefault.Font.Name, ButtonGraphSetColorsDefault.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphSetColorsDefault.Font.Style)
        ' The insert and edit title and its two labels come before GroupBoxGraphInsertEdit, so
        ' each is divided once even if that box is its parent and it inherits from it.
        LabelGraphInsertEditTitle.Font = New System.Drawing.Font(LabelGraphInsertEditTitle.Font.Name, LabelGraphInsertEditTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphInsertEditTitle.Font.Style)
        LabelGraphInsertEdit1.Font = New System.Drawing.Font(LabelGraphInsertEdit1.Font.Name, LabelGraphInsertEdit1.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphInsertEdit1.Font.Style)
        LabelGraphInsertEdit2.Font = New System.Drawing.Font(LabelGraphInsertEdit2.Font.Name, LabelGraphInsertEdit2.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphInsertEdit2.Font.Style)
        ' The group box is changed before its radio buttons and text boxes; see the inheritance
        ' note at the bar panel.
        GroupBoxGraphInsertEdit.Font = New System.Drawing.Font(GroupBoxGraphInsertEdit.Font.Name, GroupBoxGraphInsertEdit.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphInsertEdit.Font.Style)
        ' These are the first lines to read a font after GroupBoxGraphInsertEdit has changed. At a
        ' ratio of 1.5 a radio button inheriting from a 9 pt box reads 6 and ends at 4 pt.
        RadioButtonGraphInsertEdit1.Font = New System.Drawing.Font(RadioButtonGraphInsertEdit1.Font.Name, RadioButtonGraphInsertEdit1.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphInsertEdit1.Font.Style)
        RadioButtonGraphInsertEdit2.Font = New System.Drawing.Font(RadioButtonGraphInsertEdit2.Font.Name, RadioButtonGraphInsertEdit2.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphInsertEdit2.Font.Style)
        ' Changing a text box's font leaves the text it holds as it was and raises FontChanged,
        ' not TextChanged. Code that watches the typed value is therefore not triggered by these
        ' lines, and they can run after the boxes are filled.
        TextBoxInsertEdit1.Font = New System.Drawing.Font(TextBoxInsertEdit1.Font.Name, TextBoxInsertEdit1.Font.Size / modGlobals.sSystemDpiRatio, TextBoxInsertEdit1.Font.Style)
        TextBoxInsertEdit2.Font = New System.Drawing.Font(TextBoxInsertEdit2.Font.Name, TextBoxInsertEdit2.Font.Size / modGlobals.sSystemDpiRatio, TextBoxInsertEdit2.Font.Style)
        ButtonGraphInsertEditOK.Font = New System.Drawing.Font(ButtonGraphInsertEditOK.Font.Name, ButtonGraphInsertEditOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphInsertEditOK.Font.Style)
        ButtonGraphInsertEditCancel.Font = New System.Drawing.Font(ButtonGraphInsertEditCancel.Font.Name, ButtonGraphInsertEditCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphInsertEditCancel.Font.Style)
        ' LabelGraphSortTitle is reduced before GroupBoxGraphSort, so its result does not depend
        ' on whether it inherits from that box.
        LabelGraphSortTitle.Font = New System.Drawing.Font(LabelGraphSortTitle.Font.Name, LabelGraphSortTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphSortTitle.Font.Style)
        ' The group box is changed before the two sort radio buttons; the same inheritance rule
        ' applies.
        GroupBoxGraphSort.Font = New System.Drawing.Font(GroupBoxGraphSort.Font.Name, GroupBoxGraphSort.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSort.Font.Style)
        ' A ratio that is not exact carries straight through: at 1.333 an 8 pt radio button
        ' becomes about 6.0015 pt, not 6.
        RadioButtonGraphSort1.Font = New System.Drawing.Font(RadioButtonGraphSort1.Font.Name, RadioButtonGraphSort1.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSort1.Font.Style)
        RadioButtonGraphSort2.Font = New System.Drawing.Font(RadioButtonGraphSort2.Font.Name, RadioButtonGraphSort2.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSort2.Font.Style)
        ' The sort buttons follow the radio buttons, so one that inherits from GroupBoxGraphSort
        ' is divided twice as well, and one that does not is divided once.
        ButtonGraphSortOK.Font = New System.Drawing.Font(ButtonGraphSortOK.Font.Name, ButtonGraphSortOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphSortOK.Font.Style)
        ButtonGraphSortCancel.Font = New System.Drawing.Font(ButtonGraphSortCancel.Font.Name, ButtonGraphSortCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphSortCancel.Font.Style)
        ' The scale title and its four labels precede GroupBoxGraphScale, so they are reduced once
        ' even if that box is their parent.
        LabelGraphScaleTitle.Font = New System.Drawing.Font(LabelGraphScaleTitle.Font.Name, LabelGraphScaleTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphScaleTitle.Font.Style)
        LabelGraphScale1.Font = New System.Drawing.Font(LabelGraphScale1.Font.Name, LabelGraphScale1.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphScale1.Font.Style)
        LabelGraphScale2.Font = New System.Drawing.Font(LabelGraphScale2.Font.Name, LabelGraphScale2.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphScale2.Font.Style)
        LabelGraphScale3.Font = New System.Drawing.Font(LabelGraphScale3.Font.Name, LabelGraphScale3.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphScale3.Font.Style)
        LabelGraphScale4.Font = New System.Drawing.Font(LabelGraphScale4.Font.Name, LabelGraphScale4.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphScale4.Font.Style)
        ' The group box is changed before the four radio buttons and text boxes; the same
        ' inheritance rule applies.
        GroupBoxGraphScale.Font = New System.Drawing.Font(GroupBoxGraphScale.Font.Name, GroupBoxGraphScale.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphScale.Font.Style)
        ' With the box and all its controls at 10 pt and a ratio of 1.25, the four radio buttons
        ' and four text boxes that follow end at 8 pt if they hold their own fonts and at 6.4 pt
        ' if they inherit from GroupBoxGraphScale.
        RadioButtonGraphScale1.Font = New System.Drawing.Font(RadioButtonGraphScale1.Font.Name, RadioButtonGraphScale1.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphScale1.Font.Style)
        RadioButtonGraphScale2.Font = New System.Drawing.Font(RadioButtonGraphScale2.Font.Name, RadioButtonGraphScale2.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphScale2.Font.Style)
        RadioButtonGraphScale3.Font = New System.Drawing.Font(RadioButtonGraphScale3.Font.Name, RadioButtonGraphScale3.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphScale3.Font.Style)
        RadioButtonGraphScale4.Font = New System.Drawing.Font(RadioButtonGraphScale4.Font.Name, RadioButtonGraphScale4.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphScale4.Font.Style)
        TextBoxScale1.Font = New System.Drawing.Font(TextBoxScale1.Font.Name, TextBoxScale1.Font.Size / modGlobals.sSystemDpiRatio, TextBoxScale1.Font.Style)
        TextBoxScale2.Font = New System.Drawing.Font(TextBoxScale2.Font.Name, TextBoxScale2.Font.Size / modGlobals.sSystemDpiRatio, TextBoxScale2.Font.Style)
        TextBoxScale3.Font = New System.Drawing.Font(TextBoxScale3.Font.Name, TextBoxScale3.Font.Size / modGlobals.sSystemDpiRatio, TextBoxScale3.Font.Style)
        TextBoxScale4.Font = New System.Drawing.Font(TextBoxScale4.Font.Name, TextBoxScale4.Font.Size / modGlobals.sSystemDpiRatio, TextBoxScale4.Font.Style)
        ' OK, Full and Cancel close the scale panel. As with the text boxes, any of them that
        ' inherits from GroupBoxGraphScale ends one division smaller than one with its own font.
        ButtonGraphScaleOK.Font = New System.Drawing.Font(ButtonGraphScaleOK.Font.Name, ButtonGraphScaleOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphScaleOK.Font.Style)
        ButtonGraphScaleFull.Font = New System.Drawing.Font(ButtonGraphScaleFull.Font.Name, ButtonGraphScaleFull.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphScaleFull.Font.Style)
        ButtonGraphScaleCancel.Font = New System.Drawing.Font(ButtonGraphScaleCancel.Font.Name, ButtonGraphScaleCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphScaleCancel.Font.Style)
        ' LabelGraphAdjustTitle and LabelGraphAdjust1 to 9 are all handled before either adjust
        ' box, so their sizes do not depend on which box, if any, holds them.
        LabelGraphAdjustTitle.Font = New System.Drawing.Font(LabelGraphAdjustTitle.Font.Name, LabelGraphAdjustTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjustTitle.Font.Style)
        LabelGraphAdjust1.Font = New System.Drawing.Font(LabelGraphAdjust1.Font.Name, LabelGraphAdjust1.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust1.Font.Style)
        LabelGraphAdjust2.Font = New System.Drawing.Font(LabelGraphAdjust2.Font.Name, LabelGraphAdjust2.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust2.Font.Style)
        LabelGraphAdjust3.Font = New System.Drawing.Font(LabelGraphAdjust3.Font.Name, LabelGraphAdjust3.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust3.Font.Style)
        LabelGraphAdjust4.Font = New System.Drawing.Font(LabelGraphAdjust4.Font.Name, LabelGraphAdjust4.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust4.Font.Style)
        LabelGraphAdjust5.Font = New System.Drawing.Font(LabelGraphAdjust5.Font.Name, LabelGraphAdjust5.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust5.Font.Style)
        LabelGraphAdjust6.Font = New System.Drawing.Font(LabelGraphAdjust6.Font.Name, LabelGraphAdjust6.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust6.Font.Style)
        LabelGraphAdjust7.Font = New System.Drawing.Font(LabelGraphAdjust7.Font.Name, LabelGraphAdjust7.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust7.Font.Style)
        LabelGraphAdjust8.Font = New System.Drawing.Font(LabelGraphAdjust8.Font.Name, LabelGraphAdjust8.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust8.Font.Style)
        LabelGraphAdjust9.Font = New System.Drawing.Font(LabelGraphAdjust9.Font.Name, LabelGraphAdjust9.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphAdjust9.Font.Style)
        ' Both group boxes are changed before the radio buttons, combo box and text boxes that
        ' follow; the same inheritance rule applies.
        GroupBoxGraphAdjust1.Font = New System.Drawing.Font(GroupBoxGraphAdjust1.Font.Name, GroupBoxGraphAdjust1.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphAdjust1.Font.Style)
        ' Set right after GroupBoxGraphAdjust1. If this box sat inside the first and inherited
        ' from it, it would be divided twice and a control inheriting from it three times, so 10
        ' pt at a ratio of 1.25 would end at 5.12 pt.
        GroupBoxGraphAdjust2.Font = New System.Drawing.Font(GroupBoxGraphAdjust2.Font.Name, GroupBoxGraphAdjust2.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphAdjust2.Font.Style)
        RadioButtonGraphAdjust1.Font = New System.Drawing.Font(RadioButtonGraphAdjust1.Font.Name, RadioButtonGraphAdjust1.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphAdjust1.Font.Style)
        RadioButtonGraphAdjust2.Font = New System.Drawing.Font(RadioButtonGraphAdjust2.Font.Name, RadioButtonGraphAdjust2.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphAdjust2.Font.Style)
        RadioButtonGraphAdjust3.Font = New System.Drawing.Font(RadioButtonGraphAdjust3.Font.Name, RadioButtonGraphAdjust3.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphAdjust3.Font.Style)
        RadioButtonGraphAdjust4.Font = New System.Drawing.Font(RadioButtonGraphAdjust4.Font.Name, RadioButtonGraphAdjust4.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphAdjust4.Font.Style)
        ' ComboBoxGraphAdjust comes after both adjust boxes, unlike the smooth and derivative
        ' combo box further on, so it is divided twice if it inherits from one of them. Its edit
        ' text and its list are both drawn in the new font.
        ComboBoxGraphAdjust.Font = New System.Drawing.Font(ComboBoxGraphAdjust.Font.Name, ComboBoxGraphAdjust.Font.Size / modGlobals.sSystemDpiRatio, ComboBoxGraphAdjust.Font.Style)
        TextBoxAdjust1.Font = New System.Drawing.Font(TextBoxAdjust1.Font.Name, TextBoxAdjust1.Font.Size / modGlobals.sSystemDpiRatio, TextBoxAdjust1.Font.Style)
        TextBoxAdjust2.Font = New System.Drawing.Font(TextBoxAdjust2.Font.Name, TextBoxAdjust2.Font.Size / modGlobals.sSystemDpiRatio, TextBoxAdjust2.Font.Style)
        TextBoxAdjust3.Font = New System.Drawing.Font(TextBoxAdjust3.Font.Name, TextBoxAdjust3.Font.Size / modGlobals.sSystemDpiRatio, TextBoxAdjust3.Font.Style)
        TextBoxAdjust4.Font = New System.Drawing.Font(TextBoxAdjust4.Font.Name, TextBoxAdjust4.Font.Size / modGlobals.sSystemDpiRatio, TextBoxAdjust4.Font.Style)
        ButtonGraphAdjustOK.Font = New System.Drawing.Font(ButtonGraphAdjustOK.Font.Name, ButtonGraphAdjustOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphAdjustOK.Font.Style)
        ButtonGraphAdjustCancel.Font = New System.Drawing.Font(ButtonGraphAdjustCancel.Font.Name, ButtonGraphAdjustCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphAdjustCancel.Font.Style)
        ' The smooth and derivative title and label are reduced before both of that panel's group
        ' boxes; at a ratio of 1.5 a 12 pt title becomes 8 pt.
        LabelGraphSmoothDerivTitle.Font = New System.Drawing.Font(LabelGraphSmoothDerivTitle.Font.Name, LabelGraphSmoothDerivTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphSmoothDerivTitle.Font.Style)
        LabelGraphSmoothDeriv1.Font = New System.Drawing.Font(LabelGraphSmoothDeriv1.Font.Name, LabelGraphSmoothDeriv1.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphSmoothDeriv1.Font.Style)
        ComboBoxGraphSmoothDeriv.Font = New System.Drawing.Font(ComboBoxGraphSmoothDeriv.Font.Name, ComboBoxGraphSmoothDeriv.Font.Size / modGlobals.sSystemDpiRatio, ComboBoxGraphSmoothDeriv.Font.Style)
        ' Both group boxes come after the combo box but before the seven radio buttons. An
        ' inheriting radio button is divided twice, while the combo box is reduced only once.
        GroupBoxGraphSmoothDeriv1.Font = New System.Drawing.Font(GroupBoxGraphSmoothDeriv1.Font.Name, GroupBoxGraphSmoothDeriv1.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSmoothDeriv1.Font.Style)
        GroupBoxGraphSmoothDeriv2.Font = New System.Drawing.Font(GroupBoxGraphSmoothDeriv2.Font.Name, GroupBoxGraphSmoothDeriv2.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphSmoothDeriv2.Font.Style)
        ' Each inheriting radio button reads the size of whichever of the two boxes is its parent.
        ' Buttons under boxes that started at 10 and 12 pt therefore end, at a ratio of 1.25, at
        ' 6.4 and 7.68 pt.
        RadioButtonGraphSmoothDeriv1.Font = New System.Drawing.Font(RadioButtonGraphSmoothDeriv1.Font.Name, RadioButtonGraphSmoothDeriv1.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSmoothDeriv1.Font.Style)
        RadioButtonGraphSmoothDeriv2.Font = New System.Drawing.Font(RadioButtonGraphSmoothDeriv2.Font.Name, RadioButtonGraphSmoothDeriv2.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSmoothDeriv2.Font.Style)
        RadioButtonGraphSmoothDeriv3.Font = New System.Drawing.Font(RadioButtonGraphSmoothDeriv3.Font.Name, RadioButtonGraphSmoothDeriv3.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSmoothDeriv3.Font.Style)
        RadioButtonGraphSmoothDeriv4.Font = New System.Drawing.Font(RadioButtonGraphSmoothDeriv4.Font.Name, RadioButtonGraphSmoothDeriv4.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSmoothDeriv4.Font.Style)
        RadioButtonGraphSmoothDeriv5.Font = New System.Drawing.Font(RadioButtonGraphSmoothDeriv5.Font.Name, RadioButtonGraphSmoothDeriv5.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSmoothDeriv5.Font.Style)
        RadioButtonGraphSmoothDeriv6.Font = New System.Drawing.Font(RadioButtonGraphSmoothDeriv6.Font.Name, RadioButtonGraphSmoothDeriv6.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSmoothDeriv6.Font.Style)
        RadioButtonGraphSmoothDeriv7.Font = New System.Drawing.Font(RadioButtonGraphSmoothDeriv7.Font.Name, RadioButtonGraphSmoothDeriv7.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphSmoothDeriv7.Font.Style)
        ' OK and Cancel come last in this panel; like the radio buttons, one that inherits from
        ' either smooth and derivative box is divided twice.
        ButtonGraphSmoothDerivOK.Font = New System.Drawing.Font(ButtonGraphSmoothDerivOK.Font.Name, ButtonGraphSmoothDerivOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphSmoothDerivOK.Font.Style)
        ButtonGraphSmoothDerivCancel.Font = New System.Drawing.Font(ButtonGraphSmoothDerivCancel.Font.Name, ButtonGraphSmoothDerivCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphSmoothDerivCancel.Font.Style)
        ' LabelGraphLeastTitle is reduced before GroupBoxGraphLeast and so is divided once,
        ' whatever its parent.
        LabelGraphLeastTitle.Font = New System.Drawing.Font(LabelGraphLeastTitle.Font.Name, LabelGraphLeastTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelGraphLeastTitle.Font.Style)
        ' The group box is changed before its three radio buttons; the same inheritance rule
        ' applies.
        GroupBoxGraphLeast.Font = New System.Drawing.Font(GroupBoxGraphLeast.Font.Name, GroupBoxGraphLeast.Font.Size / modGlobals.sSystemDpiRatio, GroupBoxGraphLeast.Font.Style)
        ' At a ratio of 1.25 a radio button inheriting from a 10 pt GroupBoxGraphLeast ends at 6.4
        ' pt, the same size the following buttons would reach from their own 8 pt fonts.
        RadioButtonGraphLeast1.Font = New System.Drawing.Font(RadioButtonGraphLeast1.Font.Name, RadioButtonGraphLeast1.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphLeast1.Font.Style)
        RadioButtonGraphLeast2.Font = New System.Drawing.Font(RadioButtonGraphLeast2.Font.Name, RadioButtonGraphLeast2.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphLeast2.Font.Style)
        RadioButtonGraphLeast3.Font = New System.Drawing.Font(RadioButtonGraphLeast3.Font.Name, RadioButtonGraphLeast3.Font.Size / modGlobals.sSystemDpiRatio, RadioButtonGraphLeast3.Font.Style)
        ButtonGraphLeastOK.Font = New System.Drawing.Font(ButtonGraphLeastOK.Font.Name, ButtonGraphLeastOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphLeastOK.Font.Style)
        ButtonGraphLeastCancel.Font = New System.Drawing.Font(ButtonGraphLeastCancel.Font.Name, ButtonGraphLeastCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonGraphLeastCancel.Font.Style)
        ' From here to the end no group box is listed. In the LabelMainCD, LabelMainBypass,
        ' LabelStartupGraphHelp, LabelXYShowMe and LabelXYPassAccept groups, no line depends on
        ' another unless one listed control is the parent of another.
        LabelMainCDTitle.Font = New System.Drawing.Font(LabelMainCDTitle.Font.Name, LabelMainCDTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelMainCDTitle.Font.Style)
        LabelMainCD.Font = New System.Drawing.Font(LabelMainCD.Font.Name, LabelMainCD.Font.Size / modGlobals.sSystemDpiRatio, LabelMainCD.Font.Style)
        ButtonMainCDRetry.Font = New System.Drawing.Font(ButtonMainCDRetry.Font.Name, ButtonMainCDRetry.Font.Size / modGlobals.sSystemDpiRatio, ButtonMainCDRetry.Font.Style)
        ButtonMainCDByPass.Font = New System.Drawing.Font(ButtonMainCDByPass.Font.Name, ButtonMainCDByPass.Font.Size / modGlobals.sSystemDpiRatio, ButtonMainCDByPass.Font.Style)
        ' The six bypass labels each divide their own size; at a ratio of 1.25, labels at 8, 10
        ' and 12 pt become 6.4, 8 and 9.6 pt.
        LabelMainBypassTitle.Font = New System.Drawing.Font(LabelMainBypassTitle.Font.Name, LabelMainBypassTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelMainBypassTitle.Font.Style)
        LabelMainBypass1.Font = New System.Drawing.Font(LabelMainBypass1.Font.Name, LabelMainBypass1.Font.Size / modGlobals.sSystemDpiRatio, LabelMainBypass1.Font.Style)
        LabelMainBypass2.Font = New System.Drawing.Font(LabelMainBypass2.Font.Name, LabelMainBypass2.Font.Size / modGlobals.sSystemDpiRatio, LabelMainBypass2.Font.Style)
        LabelMainBypass3.Font = New System.Drawing.Font(LabelMainBypass3.Font.Name, LabelMainBypass3.Font.Size / modGlobals.sSystemDpiRatio, LabelMainBypass3.Font.Style)
        LabelMainBypass4.Font = New System.Drawing.Font(LabelMainBypass4.Font.Name, LabelMainBypass4.Font.Size / modGlobals.sSystemDpiRatio, LabelMainBypass4.Font.Style)
        LabelMainBypass5.Font = New System.Drawing.Font(LabelMainBypass5.Font.Name, LabelMainBypass5.Font.Size / modGlobals.sSystemDpiRatio, LabelMainBypass5.Font.Style)
        LabelMainBypass6.Font = New System.Drawing.Font(LabelMainBypass6.Font.Name, LabelMainBypass6.Font.Size / modGlobals.sSystemDpiRatio, LabelMainBypass6.Font.Style)
        ' If either bypass text box is multi-line, its height is not tied to its font, so the
        ' smaller text shows more lines in the same box.
        TextBoxMainBypass1.Font = New System.Drawing.Font(TextBoxMainBypass1.Font.Name, TextBoxMainBypass1.Font.Size / modGlobals.sSystemDpiRatio, TextBoxMainBypass1.Font.Style)
        TextBoxMainBypass2.Font = New System.Drawing.Font(TextBoxMainBypass2.Font.Name, TextBoxMainBypass2.Font.Size / modGlobals.sSystemDpiRatio, TextBoxMainBypass2.Font.Style)
        ButtonMainBypassOK.Font = New System.Drawing.Font(ButtonMainBypassOK.Font.Name, ButtonMainBypassOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonMainBypassOK.Font.Style)
        ButtonMainBypassCancel.Font = New System.Drawing.Font(ButtonMainBypassCancel.Font.Name, ButtonMainBypassCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonMainBypassCancel.Font.Style)
        ' With AutoSize off, LabelStartupGraphHelp keeps its bounds and the smaller font fits more
        ' of its text in the same area; with AutoSize on, the label shrinks to fit its text
        ' instead.
        LabelStartupGraphHelpTitle.Font = New System.Drawing.Font(LabelStartupGraphHelpTitle.Font.Name, LabelStartupGraphHelpTitle.Font.Size / modGlobals.sSystemDpiRatio, LabelStartupGraphHelpTitle.Font.Style)
        LabelStartupGraphHelp.Font = New System.Drawing.Font(LabelStartupGraphHelp.Font.Name, LabelStartupGraphHelp.Font.Size / modGlobals.sSystemDpiRatio, LabelStartupGraphHelp.Font.Style)
        ButtonStartupGraphHelpOK.Font = New System.Drawing.Font(ButtonStartupGraphHelpOK.Font.Name, ButtonStartupGraphHelpOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonStartupGraphHelpOK.Font.Style)
        ' A ratio below 1 runs the same lines the other way: at 0.8 a 10 pt show-me label becomes
        ' 12.5 pt, and a second pass would make it 15.625 pt.
        LabelXYShowMe1.Font = New System.Drawing.Font(LabelXYShowMe1.Font.Name, LabelXYShowMe1.Font.Size / modGlobals.sSystemDpiRatio, LabelXYShowMe1.Font.Style)
        LabelXYShowMe2.Font = New System.Drawing.Font(LabelXYShowMe2.Font.Name, LabelXYShowMe2.Font.Size / modGlobals.sSystemDpiRatio, LabelXYShowMe2.Font.Style)
        ButtonXYShowMeOK.Font = New System.Drawing.Font(ButtonXYShowMeOK.Font.Name, ButtonXYShowMeOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYShowMeOK.Font.Style)
        ButtonXYShowMeCancel.Font = New System.Drawing.Font(ButtonXYShowMeCancel.Font.Name, ButtonXYShowMeCancel.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYShowMeCancel.Font.Style)
        ' The three LabelXYPassAccept labels are handled before the panel's single OK button; at a
        ' ratio of 1.5, 10.5 pt becomes 7 pt.
        LabelXYPassAccept1.Font = New System.Drawing.Font(LabelXYPassAccept1.Font.Name, LabelXYPassAccept1.Font.Size / modGlobals.sSystemDpiRatio, LabelXYPassAccept1.Font.Style)
        LabelXYPassAccept2.Font = New System.Drawing.Font(LabelXYPassAccept2.Font.Name, LabelXYPassAccept2.Font.Size / modGlobals.sSystemDpiRatio, LabelXYPassAccept2.Font.Style)
        LabelXYPassAccept3.Font = New System.Drawing.Font(LabelXYPassAccept3.Font.Name, LabelXYPassAccept3.Font.Size / modGlobals.sSystemDpiRatio, LabelXYPassAccept3.Font.Style)
        ' ButtonXYPassAcceptOK is the last control reduced; reaching the Exit Sub after it means
        ' every line above ran without error.
        ButtonXYPassAcceptOK.Font = New System.Drawing.Font(ButtonXYPassAcceptOK.Font.Name, ButtonXYPassAcceptOK.Font.Size / modGlobals.sSystemDpiRatio, ButtonXYPassAcceptOK.Font.Style)

        ' Leaves before Err_ so that a run without errors never reaches the shared error handler.
        Exit Sub

' Reached only through the On Error jump. No Resume follows, so after the handler returns the
' routine falls through to End Sub, which clears the error; the caller gets no exception and no
' sign that the list was cut short.
Err_:
        ' The call below takes no arguments, so this routine is named through a shared variable
        ' set just before it.
        cLocation = "formXYMessages: AdjustFontsDpi"
        ' When this call is made, the Err object still holds the number and description of the
        ' failure that brought control here. Anything GeneralErrorHandler reads from Err therefore
        ' describes the failing font line, and cLocation has already been set.
        GeneralErrorHandler()

    End Sub

End Class
