Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("gravityBanana.Resources", GetType(Resources).Assembly)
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
        Friend ReadOnly Property GBDieDownLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieDownLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBDieDownLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieDownLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBDieDownRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieDownRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBDieDownRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieDownRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBDieUpLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieUpLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBDieUpLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieUpLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBDieUpRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieUpRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBDieUpRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBDieUpRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveDownLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveDownLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveDownLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveDownLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveDownRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveDownRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveDownRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveDownRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveUpLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveUpLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveUpLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveUpLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveUpRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveUpRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBMoveUpRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBMoveUpRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandDownLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandDownLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandDownLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandDownLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandDownRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandDownRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandDownRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandDownRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandUpLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandUpLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandUpLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandUpLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandUpRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandUpRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBStandUpRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBStandUpRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowDownLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowDownLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowDownLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowDownLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowDownRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowDownRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowDownRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowDownRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowUpLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowUpLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowUpLeft2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowUpLeft2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowUpRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowUpRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBThrowUpRight2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBThrowUpRight2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZAcid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZAcid", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZAutoGravityChange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZAutoGravityChange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZElectricDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZElectricDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZElectricUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZElectricUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZExplosion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZExplosion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZFastGravityBoost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZFastGravityBoost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZFloorDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZFloorDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZFloorUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZFloorUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property GBZIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZIcon", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend ReadOnly Property GBZMusic() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("GBZMusic", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZPortal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZPortal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZShootSeedDownRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZShootSeedDownRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZShootSeedUpRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZShootSeedUpRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZSlowBoost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZSlowBoost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZSlowGravityBoost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZSlowGravityBoost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZSpeedBoost() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZSpeedBoost", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZSpikeDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZSpikeDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZSpikeLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZSpikeLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZSpikeRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZSpikeRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZSpikeUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZSpikeUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZTutorial1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZTutorial1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZTutorial2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZTutorial2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZTutorial3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZTutorial3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZTutorial4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZTutorial4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZWallBoss() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZWallBoss", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZWallDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZWallDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GBZWallUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GBZWallUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logoBeta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logoBeta", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickAppleBossFireApple() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickAppleBossFireApple", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickAppleBossRock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickAppleBossRock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickAppleBossSpikeApple() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickAppleBossSpikeApple", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickAppleBossStand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickAppleBossStand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickAppleInTheAir() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickAppleInTheAir", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickApprentice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickApprentice", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerDieLeftDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerDieLeftDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerDieLeftUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerDieLeftUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerDieRightDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerDieRightDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerDieRightUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerDieRightUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerMovingLeftDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerMovingLeftDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerMovingLeftUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerMovingLeftUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerMovingRightDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerMovingRightDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBananaKillerMovingRightUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBananaKillerMovingRightUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss1DieHalf1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss1DieHalf1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss1DieHalf2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss1DieHalf2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss1RightHalf1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss1RightHalf1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss1RightHalf2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss1RightHalf2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss1ShootHalf1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss1ShootHalf1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss1ShootHalf2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss1ShootHalf2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Die() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Die", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Fire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Fire", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Ice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Ice", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Leaf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Leaf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Lightning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Lightning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Metal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Metal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Plasma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Plasma", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss3Stand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss3Stand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4Apple() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4Apple", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4Die() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4Die", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4HomingMine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4HomingMine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4Ice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4Ice", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4Laser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4Laser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4LaserStand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4LaserStand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4Moving() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4Moving", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4Shield() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4Shield", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4Stand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4Stand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss4X() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss4X", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5AppleDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5AppleDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5AppleUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5AppleUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5DashDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5DashDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5DashingDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5DashingDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5DashingDownRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5DashingDownRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5DashingUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5DashingUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5DashUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5DashUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5Die() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5Die", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5LaserDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5LaserDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5LaserUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5LaserUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5Lightning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5Lightning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5Run() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5Run", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5StandDown1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5StandDown1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5StandDown2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5StandDown2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5StandDown3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5StandDown3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5StandUp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5StandUp1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5StandUp2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5StandUp2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5StandUp3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5StandUp3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickBoss5Stone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickBoss5Stone", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickButtonDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickButtonDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickButtonUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickButtonUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickChangeGravity() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickChangeGravity", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickChangeGravityShield() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickChangeGravityShield", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickDieDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickDieDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickDieDown2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickDieDown2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickDieUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickDieUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickDieUp2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickDieUp2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickElitePickleMovingLeftDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickElitePickleMovingLeftDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickElitePickleMovingLeftUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickElitePickleMovingLeftUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickElitePickleMovingRightDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickElitePickleMovingRightDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickElitePickleMovingRightUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickElitePickleMovingRightUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickEliteShooterShootingLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickEliteShooterShootingLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickEliteShooterStanding() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickEliteShooterStanding", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickEnergyBall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickEnergyBall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickExploder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickExploder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFireApple() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFireApple", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFireBall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFireBall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFreezer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFreezer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFreezerDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFreezerDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendMoveLeftDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendMoveLeftDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendMoveLeftUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendMoveLeftUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendMoveRightDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendMoveRightDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendMoveRightUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendMoveRightUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendStandLeftDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendStandLeftDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendStandLeftUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendStandLeftUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendStandRightDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendStandRightDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendStandRightUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendStandRightUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendThrowLeftDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendThrowLeftDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendThrowLeftUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendThrowLeftUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendThrowRightDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendThrowRightDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickFriendThrowRightUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickFriendThrowRightUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickHomingMine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickHomingMine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickIceWall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickIceWall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickLaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickLaser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickle_moveLeftDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickle_moveLeftDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickle_moveLeftUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickle_moveLeftUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickle_moveRightDown() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickle_moveRightDown", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickle_moveRightUp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickle_moveRightUp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickLeaf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickLeaf", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickLightningWall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickLightningWall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickMetal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickMetal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickMiniMine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickMiniMine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickPlasma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickPlasma", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickRail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickRail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickRailSpike() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickRailSpike", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickRock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickRock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickShield() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickShield", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickShield2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickShield2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickSmallLaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickSmallLaser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickSpikeApple() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickSpikeApple", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickSpikeButton() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickSpikeButton", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickSpikeButton1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickSpikeButton1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickSpikeButtonRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickSpikeButtonRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickThrowAplStandDownLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickThrowAplStandDownLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickThrowAplStandUpLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickThrowAplStandUpLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickThrowAplThrowingDownLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickThrowAplThrowingDownLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickThrowAplThrowingUpLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickThrowAplThrowingUpLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickWall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickWall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickWoodShield() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickWoodShield", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pickX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pickX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r_h_c_p_ex() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_h_c_p_ex", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property r_h_c_p_s() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r-h-c-p-s", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property seed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("seed", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property seedIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("seedIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zAutoMute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zAutoMute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zAutoUnmute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zAutoUnmute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zMute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zMute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zUnmute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zUnmute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
