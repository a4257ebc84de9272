Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("unscanit_7.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityAdd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityBaseline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityBaseline", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityContinue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityContinue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityCopyScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityCopyScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityFind() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityFind", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityQuantify() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityQuantify", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityResolve() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityResolve", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensitySaveXY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensitySaveXY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityStep() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityStep", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelDensityUndo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelDensityUndo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsBack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsBack", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsConcent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsConcent", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsConcent2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsConcent2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsExpand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsExpand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsMW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsMW", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsMW2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsMW2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsNormalize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsNormalize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsNormalize2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsNormalize2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsReduce() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsReduce", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsSaveClip() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsSaveClip", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGelResultsSaveFile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGelResultsSaveFile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphAdjust() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphAdjust", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphArea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphArea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphDerivative() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphDerivative", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphEdit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphErase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphErase", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphExpand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphExpand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphInsert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphInsert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphLCOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphLCOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphLCOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphLCOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphLeast() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphLeast", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphRCOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphRCOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphRCOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphRCOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphSmooth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphSmooth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnGraphSort() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnGraphSort", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnShowMe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnShowMe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnShowMe2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnShowMe2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnShowMe3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnShowMe3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnXYAccept1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnXYAccept1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnXYAccept2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnXYAccept2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnXYAccept3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnXYAccept3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnXYAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnXYAdd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnXYAddStop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnXYAddStop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnXYErase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnXYErase", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property btnXYEraseStop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btnXYEraseStop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoMouseCursor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoMouseCursor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoPasscode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoPasscode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoPasscodeButtonCancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoPasscodeButtonCancel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoPasscodeButtonCancel2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoPasscodeButtonCancel2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoPasscodeButtonOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoPasscodeButtonOK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoPasscodeButtonOK2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoPasscodeButtonOK2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoSetupButtonCancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoSetupButtonCancel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoSetupButtonCancel2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoSetupButtonCancel2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoSetupButtonOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoSetupButtonOK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property demoSetupButtonOK2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demoSetupButtonOK2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelArrowDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelArrowDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelArrowUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelArrowUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelButtonHelpBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelButtonHelpBackground", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelButtonHelpCalibrate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelButtonHelpCalibrate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelButtonHelpDrawDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelButtonHelpDrawDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelButtonHelpDrawLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelButtonHelpDrawLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelButtonHelpDrawSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelButtonHelpDrawSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelButtonHelpHSB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelButtonHelpHSB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelButtonHelpMeasure() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelButtonHelpMeasure", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelCalibrationLabel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelCalibrationLabel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelConcentrationLabel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelConcentrationLabel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDemoSetup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDemoSetup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDemoSetupButton1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDemoSetupButton1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDemoSetupButton2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDemoSetupButton2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDemoSetupButton3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDemoSetupButton3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDemoSetupButton4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDemoSetupButton4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDensityHelpGeneral() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDensityHelpGeneral", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDensityHelpResolve() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDensityHelpResolve", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDensityLabel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDensityLabel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDensityResolveBlue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDensityResolveBlue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDensityResolveGreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDensityResolveGreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelDensityResolveRed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelDensityResolveRed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpAlignDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpAlignDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpAlignLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpAlignLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpAlignSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpAlignSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpColors() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpColors", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpCoordinatesDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpCoordinatesDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpCoordinatesLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpCoordinatesLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpCoordinatesSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpCoordinatesSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpCopyDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpCopyDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpCopyLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpCopyLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpCopySegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpCopySegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDeleteAllDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDeleteAllDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDeleteAllLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDeleteAllLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDeleteAllSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDeleteAllSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDeleteDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDeleteDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDeleteLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDeleteLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDeleteSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDeleteSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityAdd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityAdd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityAutoFind() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityAutoFind", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityBaselines() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityBaselines", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityCopyScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityCopyScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityGeneral() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityGeneral", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityPeaks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityPeaks", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityQuantify() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityQuantify", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensitySaveXY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensitySaveXY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensitySetBaseline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensitySetBaseline", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpDensityStepBack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpDensityStepBack", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpExpandGrid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpExpandGrid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpHideYPosition() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpHideYPosition", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpHighlightDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpHighlightDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpHighlightLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpHighlightLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpHighlightSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpHighlightSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpLabelPositions() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpLabelPositions", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpLoadDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpLoadDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpLoadLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpLoadLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpLoadSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpLoadSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpSave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpSave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpSaveCalibration() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpSaveCalibration", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpSaveDotBlots_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpSaveDotBlots_copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpSaveLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpSaveLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpSaveSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpSaveSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpShapesDotBlots() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpShapesDotBlots", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpShapesLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpShapesLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpShapesSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpShapesSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelHelpSlide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelHelpSlide", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMessageColors() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMessageColors", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMessageColors2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMessageColors2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMessageResults() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMessageResults", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode1n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode1n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode1nacgt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode1nacgt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode1p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode1p", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode1pacgt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode1pacgt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode2n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode2n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode2p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode2p", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode3n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode3n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMode3p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMode3p", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelMolWeightLabel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelMolWeightLabel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelResultsHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelResultsHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpBackgroundLane() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpBackgroundLane", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpBackgroundSeg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpBackgroundSeg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpColor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpColor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpDirection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpDirection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpDrawingDot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpDrawingDot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpDrawingLane() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpDrawingLane", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpDrawingSeg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpDrawingSeg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpLaneWidth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpLaneWidth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpLineType() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpLineType", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpOptical() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpOptical", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpSaturation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpSaturation", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpSequence() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpSequence", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpSpeed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpSpeed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupHelpView() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupHelpView", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupMode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupMode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButton1n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButton1n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButton1p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButton1p", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButton2n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButton2n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButton2p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButton2p", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButton3n() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButton3n", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButton3p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButton3p", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButtonCancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButtonCancel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButtonCancel2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButtonCancel2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButtonOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButtonOK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupModeButtonOK2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupModeButtonOK2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSetupRotate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSetupRotate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelSlideSegBoxes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelSlideSegBoxes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gelToolsBkg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gelToolsBkg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphFrameh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphFrameh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphFramev() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphFramev", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpArea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpArea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpColors() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpColors", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpCursorMove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpCursorMove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpCursorSelect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpCursorSelect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpCursorSort() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpCursorSort", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpDelete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpDelete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpDerivative() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpDerivative", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpDirectionX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpDirectionX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpDirectionY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpDirectionY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpEdit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpEdit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpEditMode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpEditMode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpErase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpErase", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpExpand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpExpand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpInsert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpInsert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpLeast() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpLeast", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpLoad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpLoad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpPointsLines() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpPointsLines", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpScale() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpScale", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpSmooth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpSmooth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpSort() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpSort", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphHelpUndo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphHelpUndo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property graphMessage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("graphMessage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property iconGel() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("iconGel", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property iconGraph() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("iconGraph", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property iconHelpGel() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("iconHelpGel", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property iconHelpGraph() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("iconHelpGraph", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property iconHelpXY() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("iconHelpXY", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property iconMain() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("iconMain", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property iconXY() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("iconXY", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mainMessageAnnual() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mainMessageAnnual", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mainMessageCD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mainMessageCD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mainMessageCD2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mainMessageCD2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mainMessageDownload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mainMessageDownload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnubkg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnubkg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAddTemp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAddTemp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAdjHoriz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAdjHoriz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAdjNumCols() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAdjNumCols", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAdjNumLanes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAdjNumLanes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAdjNumRows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAdjNumRows", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAdjustX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAdjustX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAdjVert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAdjVert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconAnalyze() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconAnalyze", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconBarDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconBarDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconBarUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconBarUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconBarUpDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconBarUpDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconBrightness() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconBrightness", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconChangeDirSide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconChangeDirSide", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconClear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconClear", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconClearPause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconClearPause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconClose", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconColorDepth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconColorDepth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconColors() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconColors", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconContinue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconContinue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCopy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCopy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCopySegment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCopySegment", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCrossGravity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCrossGravity", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCrossMulti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCrossMulti", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCrossSingle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCrossSingle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCursorL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCursorL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCursorLR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCursorLR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCursorMove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCursorMove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCursorR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCursorR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconCustomer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconCustomer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDeleteAllSegments() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDeleteAllSegments", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDeleteSegment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDeleteSegment", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDigitize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDigitize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDirLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDirLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDirRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDirRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDpi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDpi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDrawClone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDrawClone", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDrawLines() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDrawLines", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDrawPoints() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDrawPoints", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDrawPointsLines() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDrawPointsLines", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconDrawStandard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconDrawStandard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconErase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconErase", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconEraseBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconEraseBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconEraseCustom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconEraseCustom", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconGraph() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconGraph", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconGridExpand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconGridExpand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconGridReduce() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconGridReduce", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconHightoLowX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconHightoLowX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconHightoLowY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconHightoLowY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconIncrOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconIncrOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconIncrOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconIncrOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconInfo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconInfo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconInvert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconInvert", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconKey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconKey", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconKeyboard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconKeyboard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconLabelIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconLabelIn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconLabelLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconLabelLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconLabelRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconLabelRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconLineColor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconLineColor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconLowtoHighX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconLowtoHighX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconLowtoHighY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconLowtoHighY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconMain() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconMain", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconModify() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconModify", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconMouse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconMouse", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconOpen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconOpen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconOpenAxis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconOpenAxis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconOpenSegPos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconOpenSegPos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconOrdering() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconOrdering", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconPAMBoth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconPAMBoth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconPAMLower() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconPAMLower", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconPAMUpper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconPAMUpper", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconPAMVariable() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconPAMVariable", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconPaste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconPaste", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconPause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconPause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconPrint() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconPrint", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconRelocate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconRelocate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconResol1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconResol1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconResol10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconResol10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconRestore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconRestore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconReturn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconReturn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconRotate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconRotate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconRuler() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconRuler", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSaveAxis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSaveAxis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSaveIntensity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSaveIntensity", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSaveScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSaveScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSaveSegPos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSaveSegPos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconScale1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconScale1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconScale2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconScale2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconScale3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconScale3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconScale4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconScale4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconScan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconScan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSegBottom() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSegBottom", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSegHeight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSegHeight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSegLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSegLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSegRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSegRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSegTop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSegTop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSegWidth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSegWidth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconShift() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconShift", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconShiftStop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconShiftStop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconShowHide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconShowHide", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSlideGel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSlideGel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSlideXY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSlideXY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSpeedGauge0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSpeedGauge0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSpeedGauge1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSpeedGauge1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSpeedGauge2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSpeedGauge2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSpeedGauge3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSpeedGauge3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSpeedGauge4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSpeedGauge4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconSpeedGauge5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconSpeedGauge5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconVertSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconVertSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconView() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconView", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconWp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconWp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconZoom0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconZoom0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconZoom1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconZoom1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconZoom100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconZoom100", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconZoom2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconZoom2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconZoom4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconZoom4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mnuIconZoom8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mnuIconZoom8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property semiArrow1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("semiArrow1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property semiArrow2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("semiArrow2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property semiArrow3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("semiArrow3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property semiArrow4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("semiArrow4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SetupModeHighlight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SetupModeHighlight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SetupModeUnderline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SetupModeUnderline", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashAdjust() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashAdjust", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashCustDemoUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashCustDemoUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashCustDemoUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashCustDemoUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashCustUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashCustUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashCustUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashCustUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoAnimUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoAnimUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoAnimUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoAnimUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoInstUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoInstUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoInstUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoInstUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoOrderingUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoOrderingUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoOrderingUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoOrderingUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoPage2Usi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoPage2Usi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoPage2Usig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoPage2Usig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoPage3Usi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoPage3Usi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoPage3Usig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoPage3Usig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashDemoUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashDemoUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashGelRotate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashGelRotate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashOther() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashOther", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashRegCard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashRegCard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashRegUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashRegUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashRegUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashRegUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashScanUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashScanUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashScanUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashScanUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupButtonGel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupButtonGel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupButtonLoad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupButtonLoad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupButtonUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupButtonUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupButtonUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupButtonUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupButtonXY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupButtonXY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupCheck1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupCheck1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupCheck2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupCheck2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupCheck3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupCheck3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupUsi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupUsi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashStartupUsig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashStartupUsig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashUnscanit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashUnscanit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splashUnscanitgel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splashUnscanitgel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property tbrbkg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tbrbkg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property timeDate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("timeDate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Usisavit() As String
            Get
                Return ResourceManager.GetString("Usisavit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyArrow8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyArrow8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyBeginEnd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyBeginEnd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyDemoSetup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyDemoSetup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyDemoSetupButton1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyDemoSetupButton1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyDemoSetupButton2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyDemoSetupButton2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyDemoSetupButton3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyDemoSetupButton3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyDemoSetupButton4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyDemoSetupButton4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyDemoSetupButton5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyDemoSetupButton5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyDemoSetupButton6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyDemoSetupButton6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyEraserBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyEraserBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpAccuracy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpAccuracy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpAccuracyMnu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpAccuracyMnu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpAdjust() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpAdjust", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpBegin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpBegin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpChangeBoth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpChangeBoth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpClear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpClear", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpClearPause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpClearPause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpColors() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpColors", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpCrosshair() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpCrosshair", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpCrosshairMnu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpCrosshairMnu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpDataLine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpDataLine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpDataLine2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpDataLine2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpDigitizeMnu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpDigitizeMnu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpDivider() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpDivider", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpDragging() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpDragging", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpDraggingMnu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpDraggingMnu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpEnd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpEnd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpEraser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpEraser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpFlat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpFlat", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpFlatGrid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpFlatGrid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpGridLine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpGridLine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpHintsMnu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpHintsMnu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpInfo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpInfo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpLineColor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpLineColor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpLineSide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpLineSide", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpLLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpLLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpLLim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpLLim", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpLoadAxis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpLoadAxis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpOrigin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpOrigin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpPause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpPause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpResolution() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpResolution", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpRTheta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpRTheta", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpSave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpSave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpSaveAxis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpSaveAxis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpScreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpScreen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpSlide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpSlide", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpSymbolWindow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpSymbolWindow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpTilt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpTilt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpTiltMnu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpTiltMnu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpULim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpULim", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpURight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpURight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpVertWindow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpVertWindow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpXmax() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpXmax", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpXmin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpXmin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpYmax() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpYmax", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyHelpYmin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyHelpYmin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMessageColors() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMessageColors", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMessageColors2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMessageColors2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMessageColors3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMessageColors3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMessageColors4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMessageColors4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyMode9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyMode9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyPassAccept() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyPassAccept", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyScreenShape1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyScreenShape1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpAngle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpAngle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpBar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpBar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpColor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpColor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpContourFol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpContourFol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpContourRev() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpContourRev", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpCyclicFol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpCyclicFol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpCyclicRev() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpCyclicRev", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpDashed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpDashed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpGrid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpGrid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpLineAlg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpLineAlg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpLineDir() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpLineDir", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpLineSide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpLineSide", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpManual() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpManual", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpManualAutoX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpManualAutoX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpMultiLine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpMultiLine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpRaster() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpRaster", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpScale() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpScale", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpScaleTimeDate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpScaleTimeDate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpSpeed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpSpeed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupHelpView() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupHelpView", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconBegin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconBegin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconBegin2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconBegin2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconColor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconColor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconColor2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconColor2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconData() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconData", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconData2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconData2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconDivider() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconDivider", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconEnd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconEnd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconEnd2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconEnd2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconFlat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconFlat", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconFlat2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconFlat2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconFlatGrid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconFlatGrid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconFlatGrid2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconFlatGrid2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconGrid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconGrid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconGrid2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconGrid2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconLLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconLLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconLLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconLLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconLLim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconLLim", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconLLim2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconLLim2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconOrigin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconOrigin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconOrigin2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconOrigin2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconPause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconPause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconRTheta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconRTheta", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconRTheta2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconRTheta2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconULim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconULim", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconULim2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconULim2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconURight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconURight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconURight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconURight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconXmax() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconXmax", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconXmax2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconXmax2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconXmin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconXmin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconXmin2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconXmin2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconYmax() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconYmax", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconYmax2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconYmax2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconYmin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconYmin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupIconYmin2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupIconYmin2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupMode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupMode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButton9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButton9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButtonCancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButtonCancel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButtonCancel2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButtonCancel2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButtonOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButtonOK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySetupModeButtonOK2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySetupModeButtonOK2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyShiftBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyShiftBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyShowMe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyShowMe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySlideIcons() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySlideIcons", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySteps() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySteps", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xySymbolSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xySymbolSearch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property xyTilt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xyTilt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
