Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' The one instance that Default hands out. Synchronized makes every read and write through
        ''' the string indexer lock on this instance, so the UI thread and worker threads can use
        ''' My.Settings at the same time. A second New MySettings would keep its own in-memory
        ''' values, and whichever instance saves last overwrites the other's user values in the same
        ''' per-user file.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        ''' <summary>
        ''' DebuggerNonUserCode marks this constructor as non-user code, as it does every accessor
        ''' below. With Just My Code on, the debugger steps over these members instead of into them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The base constructor only sets the object up. Values are read from the configuration
            ' files later, on the first indexer access, so any problem with those files shows up
            ' at that first read and not here.
            MyBase.New
        End Sub
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    ''' <summary>
    ''' Guarded by addedHandlerLockObject. It changes from False to True once and never goes back.
    ''' </summary>
    Private Shared addedHandler As Boolean

    ''' <summary>
    ''' Guards only addedHandler. It is a different object from defaultInstance, which the
    ''' synchronized indexer locks on, so registering the Shutdown handler never waits behind a
    ''' thread that is reading or writing a setting.
    ''' </summary>
    Private Shared addedHandlerLockObject As New Object

    ''' <summary>
    ''' The (Object, EventArgs) signature is what lets AddressOf bind this method to
    ''' My.Application.Shutdown. By the time Shutdown fires, Default has been read at least once and
    ''' the flag is True, so the My.Settings call inside the method does not register a second
    ''' handler.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        ' SaveMySettingsOnExit is the project switch for saving My.Settings on shutdown. When it
        ' is off, user-scoped changes last only until the process ends, unless some code calls
        ' Save itself. Shutdown belongs to the Windows Forms application framework, so a process
        ' that ends without going through it saves nothing.
        If My.Application.SaveMySettingsOnExit Then
            ' Save writes only user-scoped values, to the per-user file of the default settings
            ' provider. Application-scoped values are read-only at run time and are never written.
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        ''' <summary>
        ''' The brackets are needed because Default is a Visual Basic keyword. Every My.Settings
        ''' access passes through this getter, which is why auto-save is wired up here and not in
        ''' the constructor.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               ' The first check runs without the lock, so calls after the first do not pay for
               ' locking. The second check, inside the lock, stops two threads that race on the
               ' first call from both adding the handler. If both added it, AutoSaveSettings would
               ' run twice at shutdown.
               If Not addedHandler Then
                    ' SyncLock frees the lock in an implicit Finally. If AddHandler throws, the
                    ' exception leaves Default, and the next caller can still take the lock and
                    ' retry.
                    SyncLock addedHandlerLockObject
                        ' The write to addedHandler below happens inside this same lock, so any
                        ' thread that takes the lock afterwards reads True here.
                        If Not addedHandler Then
                            ' The handler is added on the first access to Default, not at startup.
                            ' defaultInstance is private and is reached only through Default, so
                            ' if Default is never read, nothing was changed through this instance
                            ' either.
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            ' The flag is set only after AddHandler has returned. If AddHandler
                            ' throws, the flag stays False and the next access to Default tries
                            ' again.
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                ' Every call returns the same synchronized instance, so a value set anywhere in
                ' the process is seen everywhere.
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Each property reads and writes through the indexer under a key that must equal the
        ''' setting name exactly. A misspelt key fails at run time, not at compile time. Saved user
        ''' values are stored under the setting name, so renaming a setting stops the old saved
        ''' values from being read, and users fall back to the default. Setters do no checking: any
        ''' value of the declared type is stored as given.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property p_EntityNameFull() As String
            Get
                ' The indexer returns Object. The stored value already has the property's type, so
                ' CType only unboxes or casts and does no parsing.
                Return CType(Me("p_EntityNameFull"),String)
            End Get
            Set
                ' The assignment goes through the ApplicationSettingsBase indexer, which raises
                ' SettingChanging first; a handler that sets Cancel keeps the old value. Otherwise
                ' the value is stored in memory and PropertyChanged is raised. Nothing reaches
                ' disk until Save runs.
                Me("p_EntityNameFull") = value
            End Set
        End Property
        
        ''' <summary>
        ''' UserScopedSetting makes Save write this value to the per-user file. DefaultSettingValue
        ''' is the text converted to the property type whenever that file holds no entry under this
        ''' name.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property p_EntityNameShort() As String
            Get
                ' The first indexer read on the instance makes the settings provider load the
                ' stored values. Later reads come from memory until Reload or Reset clears them.
                Return CType(Me("p_EntityNameShort"),String)
            End Get
            Set
                ' No trimming or length check is applied, so Save writes exactly the text the
                ' caller passed, leading and trailing spaces included.
                Me("p_EntityNameShort") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any text is accepted. No check limits it to particular letters.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("M")>  _
        Public Property p_PeriodType() As String
            Get
                ' The exact stored text is returned. Under Visual Basic's default binary
                ' comparison, a lowercase letter saved by a user and the uppercase default are
                ' different strings.
                Return CType(Me("p_PeriodType"),String)
            End Get
            Set
                ' A value set here replaces the default only for the current user, because each
                ' Windows account keeps its own per-user file.
                Me("p_PeriodType") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer years. The setters do not keep p_PeriodYearStart at or below p_PeriodYearEnd, or
        ''' p_PeriodYearPlan between them. Any such rule must be enforced where the values are
        ''' assigned.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2011")>  _
        Public Property p_PeriodYearStart() As Integer
            Get
                ' Visual Basic's CType from Object to Integer goes through its runtime conversion
                ' helpers. The indexer holds a boxed Integer for this setting, and it comes back
                ' unchanged.
                Return CType(Me("p_PeriodYearStart"),Integer)
            End Get
            Set
                ' Any Integer is stored. Assigning a start greater than p_PeriodYearEnd raises no
                ' error here or in the other setter, so code that needs an order must test both
                ' values.
                Me("p_PeriodYearStart") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default end year is five after the default start year, six years inclusive. Six
        ''' times the default p_PeriodMQMax of 12 gives 72, the same number as the PeriodsMaxCount
        ''' default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2016")>  _
        Public Property p_PeriodYearEnd() As Integer
            Get
                ' Each call reads the current in-memory value. A caller that keeps the result in a
                ' local variable does not see a later assignment made elsewhere.
                Return CType(Me("p_PeriodYearEnd"),Integer)
            End Get
            Set
                ' Setting the end year moves neither p_PeriodYearStart nor p_PeriodYearPlan,
                ' because each of the three is a separate entry in the settings file.
                Me("p_PeriodYearEnd") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default equals the default p_PeriodYearStart.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2011")>  _
        Public Property p_PeriodYearPlan() As Integer
            Get
                ' The planning year is returned as stored. It is not clamped into the start-to-end
                ' range when read.
                Return CType(Me("p_PeriodYearPlan"),Integer)
            End Get
            Set
                ' Because ApplicationSettingsBase implements INotifyPropertyChanged, the
                ' PropertyChanged event raised after storing reaches any control bound to this
                ' setting, and it updates without extra code.
                Me("p_PeriodYearPlan") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Byte, so it holds 0 to 255. Under Visual Basic's default checked conversions,
        ''' assigning a larger Integer throws OverflowException at the assignment. The defaults
        ''' satisfy 1 ≤ p_PeriodMQPlan ≤ p_PeriodMQEnd ≤ p_PeriodMQMax, but nothing here enforces
        ''' that order.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property p_PeriodMQPlan() As Byte
            Get
                ' The value is a Byte. Byte-with-Byte arithmetic on it, for example 255 plus
                ' CByte(1), throws OverflowException under checked arithmetic, while adding an
                ' Integer literal first widens the result to Integer.
                Return CType(Me("p_PeriodMQPlan"),Byte)
            End Get
            Set
                ' The setter already receives a Byte, so any out-of-range error comes from the
                ' caller's conversion before this line runs.
                Me("p_PeriodMQPlan") = value
            End Set
        End Property
        
        ''' <summary>
        ''' One string holding fourteen numbers, separated by a semicolon and a space. Only this
        ''' default sets the count and the separator; the String type does not, so a saved value can
        ''' be any text.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80; 80; 100; 100; 220; 220; 35; 35; 80; 60; 60; 60; 60; 60")>  _
        Public Property mdFileRepLinesWidths() As String
            Get
                ' Splitting the default on ";" gives fourteen pieces such as " 80", with a leading
                ' space. Integer.Parse accepts surrounding white space under its default style, so
                ' no trimming is needed. The fourteen default widths add up to 1250.
                Return CType(Me("mdFileRepLinesWidths"),String)
            End Get
            Set
                ' Text with a different count or separator is stored without complaint. A reader
                ' that expects fourteen entries then gets a different number of pieces.
                Me("mdFileRepLinesWidths") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A colour default may be a known colour name or "R, G, B". ColorConverter parses both
        ''' with invariant culture, so the commas separate components and are not decimal marks.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property UIThemeMainWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Color is a structure, so this CType unboxes a copy. Changing the returned value
                ' cannot alter the stored setting; only assigning the property does.
                Return CType(Me("UIThemeMainWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' ColorConverter saves a known colour by its name and any other colour by its
                ' components. White set here is therefore saved as the name and read back as the
                ' known colour.
                Me("UIThemeMainWindowBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Control is a system colour. It follows the current Windows appearance settings and does
        ''' not fix one RGB value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Control")>  _
        Public Property UIThemeMainToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' Because the default is a system colour, the components read here can differ
                ' between machines, while the saved text stays the name Control until something
                ' assigns another colour.
                Return CType(Me("UIThemeMainToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Color equality also compares how a colour was made. A value read as Control is
                ' not equal to Color.FromArgb with the same components, so compare ToArgb results
                ' when only the components matter.
                Me("UIThemeMainToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' WhiteSmoke is also the default of UITheme1DefChildWindowBackColor and
        ''' UITheme2DefChildWindowBackColor. Each is its own entry, so editing one default leaves
        ''' the others as they were.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WhiteSmoke")>  _
        Public Property UIThemeChildWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the saved colour, or WhiteSmoke on a profile where nothing has been
                ' saved under this name.
                Return CType(Me("UIThemeChildWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Any Color is accepted. A colour whose alpha is below 255 is saved with four
                ' components, alpha first, and loads back with that alpha.
                Me("UIThemeChildWindowBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' This gives red 225, green 233 and blue 240. Each component must be between 0 and 255, or
        ''' the default cannot be converted.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("225, 233, 240")>  _
        Public Property UIThemeChildToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' The default is built from components, not from a name, so the Name property of
                ' the value read here gives the ARGB value in hexadecimal rather than a colour
                ' word.
                Return CType(Me("UIThemeChildToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' If a caller assigns a named colour, the next Save writes the name instead of
                ' three components. Both forms load back through the same converter.
                Me("UIThemeChildToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The triple 191, 205, 219 is also the title-bar default for theme groups 1 and 2. Theme
        ''' group 3 uses SteelBlue instead.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 205, 219")>  _
        Public Property UIThemeChildTitleBarBackColor() As Global.System.Drawing.Color
            Get
                ' Three components were given, so the colour read with the default has alpha 255,
                ' red 191, green 205 and blue 219.
                Return CType(Me("UIThemeChildTitleBarBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' This setter writes only this entry. The UITheme1Def, UITheme2Def and UITheme3Def
                ' title-bar colours keep their own values.
                Me("UIThemeChildTitleBarBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each toolbox flag is saved per user and defaults to True. The flags are independent of
        ''' one another.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UIActualsToolboxShowFSI() As Boolean
            Get
                ' For Boolean, Visual Basic's CType from Object also goes through the runtime
                ' conversion helpers. The stored value is already a Boolean and comes back
                ' unchanged.
                Return CType(Me("UIActualsToolboxShowFSI"),Boolean)
            End Get
            Set
                ' The default text "True" is turned into a Boolean by the type converter when no
                ' saved value exists. A saved False overrides it from then on.
                Me("UIActualsToolboxShowFSI") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Second of the five UIActualsToolbox flags. On a profile with nothing saved, every one of
        ''' them reads True until it is assigned.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UIActualsToolboxShowActID() As Boolean
            Get
                ' Returns this flag alone. Reading it has no effect on the other toolbox flags.
                Return CType(Me("UIActualsToolboxShowActID"),Boolean)
            End Get
            Set
                ' Like every setter here, this one raises SettingChanging before storing, so a
                ' cancelling handler leaves the flag unchanged.
                Me("UIActualsToolboxShowActID") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Third toolbox flag, stored under its own name with the same True default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UIActualsToolboxShowDescr1() As Boolean
            Get
                ' Reads the in-memory flag, which is True until a saved or assigned False replaces
                ' it.
                Return CType(Me("UIActualsToolboxShowDescr1"),Boolean)
            End Get
            Set
                ' A False set here lasts past the current run only if Save is called, directly or
                ' through the shutdown handler.
                Me("UIActualsToolboxShowDescr1") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Fourth toolbox flag. Because it has its own entry, hiding it does not affect
        ''' UIActualsToolboxShowDescr1.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UIActualsToolboxShowDescr2() As Boolean
            Get
                ' Returns the flag stored under this exact name.
                Return CType(Me("UIActualsToolboxShowDescr2"),Boolean)
            End Get
            Set
                ' Stores the new flag in memory and raises PropertyChanged for any bound control.
                Me("UIActualsToolboxShowDescr2") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Fifth and last toolbox flag, again defaulting to True.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UIActualsToolboxShowActType() As Boolean
            Get
                ' Same read path as the other toolbox flags.
                Return CType(Me("UIActualsToolboxShowActType"),Boolean)
            End Get
            Set
                ' The value is stored per user and saved together with every other user-scoped
                ' value.
                Me("UIActualsToolboxShowActType") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Application-scoped and read-only, so Save never writes it and it can be changed only in
        ''' the application configuration file. Because it is marked as a connection string, it is
        ''' read from the connectionStrings section, not from applicationSettings. The data provider
        ''' replaces |DataDirectory| with the AppDomain's DataDirectory value, so the file resolves
        ''' to that folder plus Databases\MainStorage.sdf.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\Databases\MainStorage.sdf")>  _
        Public ReadOnly Property MainStorageConnectionString() As String
            Get
                ' The value is looked up in connectionStrings under the full class name, a dot and
                ' this setting name. If that entry is missing, the default text here is returned
                ' instead.
                Return CType(Me("MainStorageConnectionString"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Defaults to a comma, like ImportExportWizDefSepStr, but the two are separate settings,
        ''' and changing one leaves the other as it was.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(",")>  _
        Public Property extFileStrSep() As String
            Get
                ' The separator may be longer than one character. Nothing here limits its length,
                ' so a multi-character value is stored and returned as given.
                Return CType(Me("extFileStrSep"),String)
            End Get
            Set
                ' Changing this separator leaves ImportExportWizDefSepStr untouched. Code that
                ' wants both changed must assign both.
                Me("extFileStrSep") = value
            End Set
        End Property
        
        ''' <summary>
        ''' No link to p_PeriodMQMax is kept here; the order 1 ≤ p_PeriodMQPlan ≤ p_PeriodMQEnd ≤
        ''' p_PeriodMQMax is not enforced.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property p_PeriodMQEnd() As Byte
            Get
                ' With the defaults, p_PeriodMQEnd equals p_PeriodMQMax at 12 and p_PeriodMQPlan
                ' is 1, so the default span from plan to end covers 12 values inclusive.
                Return CType(Me("p_PeriodMQEnd"),Byte)
            End Get
            Set
                ' A Byte, so values 0 to 255 are accepted. A value larger than p_PeriodMQMax, for
                ' example 13 against the default 12, is stored without error.
                Me("p_PeriodMQEnd") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Byte limits as p_PeriodMQPlan.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property p_PeriodMQMax() As Byte
            Get
                ' Returns 12 on a fresh profile. The getter does not recompute it from any other
                ' setting.
                Return CType(Me("p_PeriodMQMax"),Byte)
            End Get
            Set
                ' Lowering this below p_PeriodMQEnd does not lower p_PeriodMQEnd; the two are
                ' stored independently.
                Me("p_PeriodMQMax") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Application-scoped, so it is read-only at run time and can be changed only in the
        ''' application configuration file. As a Byte it can never exceed 255.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("72")>  _
        Public ReadOnly Property PeriodsMaxCount() As Byte
            Get
                ' Being application-scoped, this value comes from the applicationSettings section
                ' of the program's own configuration file and is the same for every user of that
                ' installation.
                Return CType(Me("PeriodsMaxCount"),Byte)
            End Get
        End Property
        
        ''' <summary>
        ''' Integer, defaulting to 1. Zero and negative values are accepted as given.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property p_CurrencyInternalMultiple() As Integer
            Get
                ' A saved 0 is returned as 0. Integer division by it with \ throws
                ' DivideByZeroException, so a caller that divides by this multiple must test it
                ' first.
                Return CType(Me("p_CurrencyInternalMultiple"),Integer)
            End Get
            Set
                ' Negative and zero multiples are stored without complaint, and so is any Integer
                ' up to 2,147,483,647.
                Me("p_CurrencyInternalMultiple") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A three-letter default. No check ties the text to any list of currency codes, and the
        ''' internal and presentation symbols are separate entries.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EUR")>  _
        Public Property p_CurrencyInternalSymbol() As String
            Get
                ' Returns the symbol exactly as stored, with no case change or trimming.
                Return CType(Me("p_CurrencyInternalSymbol"),String)
            End Get
            Set
                ' Changing this symbol leaves p_CurrencyPresentationSymbol as it was.
                Me("p_CurrencyInternalSymbol") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same rules apply as for p_CurrencyInternalMultiple. The two multiples are stored
        ''' separately, so changing one does not change the other.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property p_CurrencyPresentationMultiple() As Integer
            Get
                ' Returns 1 on a profile with nothing saved, the same as the internal multiple's
                ' default.
                Return CType(Me("p_CurrencyPresentationMultiple"),Integer)
            End Get
            Set
                ' Any Integer is stored, including 0 and negative values.
                Me("p_CurrencyPresentationMultiple") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presentation symbol, stored separately from p_CurrencyInternalSymbol though both default
        ''' to the same text.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EUR")>  _
        Public Property p_CurrencyPresentationSymbol() As String
            Get
                ' Reads only this entry. When the two symbols are meant to match, comparing them
                ' is the caller's job.
                Return CType(Me("p_CurrencyPresentationSymbol"),String)
            End Get
            Set
                ' Stored per user like the internal symbol, and saved by the same Save call.
                Me("p_CurrencyPresentationSymbol") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double, so a rate such as 0.1 is held only approximately, unlike the Decimal threshold
        ''' settings. The default 1 is parsed with invariant culture.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property p_CurrencyExchangeRate() As Double
            Get
                ' Double allows 0, negative values, NaN and the infinities, and none is rejected
                ' here. Multiplying an amount by the default 1 leaves it unchanged.
                Return CType(Me("p_CurrencyExchangeRate"),Double)
            End Get
            Set
                ' Assigning NaN stores NaN. Any comparison with NaN is False, so a range check on
                ' this value must use Double.IsNaN explicitly.
                Me("p_CurrencyExchangeRate") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent Boolean switch, False by default. Nothing here changes
        ''' p_CurrencyExchangeRate when it flips.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property p_CurrencyUseCommonFX() As Boolean
            Get
                ' Returns the stored flag without reference to the exchange-rate value.
                Return CType(Me("p_CurrencyUseCommonFX"),Boolean)
            End Get
            Set
                ' Raises SettingChanging and then PropertyChanged like every other setter.
                Me("p_CurrencyUseCommonFX") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Saved per user and False by default. The same holds for the other p_UseStructure flags;
        ''' UseStructureReports instead defaults to True.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property p_UseStructureAccounts() As Boolean
            Get
                ' Reads the structure flag for accounts, False on a profile where nothing has been
                ' saved.
                Return CType(Me("p_UseStructureAccounts"),Boolean)
            End Get
            Set
                ' Stored alone. Turning it on does not turn on the cost-centre, scenario or
                ' project flags.
                Me("p_UseStructureAccounts") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Cost-centre structure flag, defaulting to False like p_UseStructureAccounts.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property p_UseStructureCostCentres() As Boolean
            Get
                ' Returns this flag alone.
                Return CType(Me("p_UseStructureCostCentres"),Boolean)
            End Get
            Set
                ' A change is held in memory until Save writes it.
                Me("p_UseStructureCostCentres") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Scenario structure flag, also False by default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property p_UseStructureScenarios() As Boolean
            Get
                ' Same read path as the other structure flags.
                Return CType(Me("p_UseStructureScenarios"),Boolean)
            End Get
            Set
                ' Assigning it leaves UseStructureReports and the p_UseStructure flags unchanged.
                Me("p_UseStructureScenarios") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without the p_ prefix, unlike its neighbours. Code reaching it through the string
        ''' indexer must use this exact name, or the lookup throws
        ''' SettingsPropertyNotFoundException.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseStructureReports() As Boolean
            Get
                ' Returns True until a False is saved or assigned.
                Return CType(Me("UseStructureReports"),Boolean)
            End Get
            Set
                ' Stored per user like the other structure flags.
                Me("UseStructureReports") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read the same way as MainStorageConnectionString: read-only, taken from
        ''' connectionStrings, and resolved under |DataDirectory| to Databases\Transactions.sdf.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\Databases\Transactions.sdf")>  _
        Public ReadOnly Property TransactionsConnectionString() As String
            Get
                ' Editing the connectionStrings entry in the configuration file changes the
                ' database used without rebuilding. The default text here applies only when no
                ' matching entry is found.
                Return CType(Me("TransactionsConnectionString"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Declared apart from the other p_UseStructure flags, but it has the same False default.
        ''' Declaration order has no effect on the lookup.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property p_UseStructureProjects() As Boolean
            Get
                ' Returns the project structure flag.
                Return CType(Me("p_UseStructureProjects"),Boolean)
            End Get
            Set
                ' Independent of the other structure flags.
                Me("p_UseStructureProjects") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Module flags are saved per user. p_UseModuleActuals, p_UseModuleScanner and
        ''' p_UseModulePeriodClose all default to True.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property p_UseModuleActuals() As Boolean
            Get
                ' Returns True on a fresh profile, as the module flags' comment says.
                Return CType(Me("p_UseModuleActuals"),Boolean)
            End Get
            Set
                ' Turning the module off here stores False in memory only. It persists after Save.
                Me("p_UseModuleActuals") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Scanner module flag, defaulting to True.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property p_UseModuleScanner() As Boolean
            Get
                ' Reads only this flag. ScannerAutoMode and ScannerAutoRegister are separate
                ' entries and keep their own values.
                Return CType(Me("p_UseModuleScanner"),Boolean)
            End Get
            Set
                ' Raises the change events before the new value becomes visible to other readers.
                Me("p_UseModuleScanner") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Language setting with an empty default. Nothing here checks the text against the culture
        ''' names that CultureInfo accepts.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionsUILang() As String
            Get
                ' Returns the stored text as is.
                Return CType(Me("OptionsUILang"),String)
            End Get
            Set
                ' Any text is accepted. A name that CultureInfo does not recognise fails only
                ' where it is later converted, not here.
                Me("OptionsUILang") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Organisation name text, empty by default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionsOrgName() As String
            Get
                ' Returns the stored text without trimming.
                Return CType(Me("OptionsOrgName"),String)
            End Get
            Set
                ' Stored per user, so each Windows account keeps its own value.
                Me("OptionsOrgName") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as ordinary user-scoped text. Nothing in this class checks its format.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionsRegKey() As String
            Get
                ' Returns the stored text unchanged.
                Return CType(Me("OptionsRegKey"),String)
            End Get
            Set
                ' Stored per user and written by the next Save.
                Me("OptionsRegKey") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a False default, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionsAppPrereqYN() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("OptionsAppPrereqYN"),Boolean)
            End Get
            Set
                ' A True assigned here reads back as True at the next start only if Save runs
                ' first.
                Me("OptionsAppPrereqYN") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default text is returned exactly as written, angle brackets included. The XML
        ''' settings file escapes them on save and unescapes them on load, so they round-trip
        ''' unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<3e>")>  _
        Public Property p_OptionsScannerWbkTag() As String
            Get
                ' Returns the tag text with no trimming or case change.
                Return CType(Me("p_OptionsScannerWbkTag"),String)
            End Get
            Set
                ' Any text is accepted, including text without brackets.
                Me("p_OptionsScannerWbkTag") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A folder path as text, with no check that it exists. Path.Combine adds the separator
        ''' when joining a file name to it.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionsScannerCommonFolder() As String
            Get
                ' Returns the stored path exactly as saved.
                Return CType(Me("OptionsScannerCommonFolder"),String)
            End Get
            Set
                ' Stored per user, so each account can point at its own folder.
                Me("OptionsScannerCommonFolder") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean defaulting to True, separate from ScannerAutoRegister.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScannerAutoMode() As Boolean
            Get
                ' Returns the stored mode flag.
                Return CType(Me("ScannerAutoMode"),Boolean)
            End Get
            Set
                ' Stored alone. ScannerTimerInterval is left as it is.
                Me("ScannerAutoMode") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer, defaulting to 5. Zero and negative values are accepted as given.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ScannerTimerInterval() As Integer
            Get
                ' Returned as stored. A Windows Forms Timer, for example, throws
                ' ArgumentOutOfRangeException for an Interval below 1, so a 0 read here must not
                ' be handed to one directly.
                Return CType(Me("ScannerTimerInterval"),Integer)
            End Get
            Set
                ' No range check. A negative interval is stored as given.
                Me("ScannerTimerInterval") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Empty by default, and independent of OptionsScannerWbkHeaderIDs. Assigning one does not
        ''' change the other.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property p_OptionsScannerWbkHeadersCustom() As String
            Get
                ' Returns the stored custom header text.
                Return CType(Me("p_OptionsScannerWbkHeadersCustom"),String)
            End Get
            Set
                ' Writing custom headers leaves OptionsScannerWbkHeaderIDs unchanged.
                Me("p_OptionsScannerWbkHeadersCustom") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Separated by semicolons, not by the pipes the import/export field lists use. The default
        ''' holds five IDs. Keep the separator if a value is written here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AccountID;CentreID;ScenarioID;Side;Descr1")>  _
        Public Property OptionsScannerWbkHeaderIDs() As String
            Get
                ' Splitting the default on ";" gives five entries. AccountID is at index 0 and
                ' Descr1 at index 4.
                Return CType(Me("OptionsScannerWbkHeaderIDs"),String)
            End Get
            Set
                ' Any text is stored, so a value written with a different separator is not
                ' rejected here.
                Me("OptionsScannerWbkHeaderIDs") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RepsViewerGoToTab() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("RepsViewerGoToTab"),Boolean)
            End Get
            Set
                ' Raises the change events, then holds the value until Save.
                Me("RepsViewerGoToTab") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any text is accepted. Nothing here checks that an account with this ID exists, and each
        ''' period-close account is a separate setting.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("I9000000")>  _
        Public Property p_PeriodCloseActNetProfitIS() As String
            Get
                ' Each default account ID is eight characters, a letter followed by seven digits.
                Return CType(Me("p_PeriodCloseActNetProfitIS"),String)
            End Get
            Set
                ' Any text is stored, so an ID in another format is accepted here.
                Me("p_PeriodCloseActNetProfitIS") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Separate period-close account setting with its own default ID.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C9000000")>  _
        Public Property p_PeriodCloseActNetCashCF() As String
            Get
                ' Returns the stored ID as text.
                Return CType(Me("p_PeriodCloseActNetCashCF"),String)
            End Get
            Set
                ' Changing it does not touch p_PeriodCloseActNetCashBS or the other period-close
                ' accounts.
                Me("p_PeriodCloseActNetCashCF") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another independent period-close account ID.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("L8000000")>  _
        Public Property p_PeriodCloseActPriorProfitBS() As String
            Get
                ' Returns the stored ID unchanged.
                Return CType(Me("p_PeriodCloseActPriorProfitBS"),String)
            End Get
            Set
                ' Stored per user like the other account IDs.
                Me("p_PeriodCloseActPriorProfitBS") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean defaulting to True. It does not enable or disable the module flag
        ''' p_UseModulePeriodClose.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property p_PeriodCloseYNTransferProfit() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("p_PeriodCloseYNTransferProfit"),Boolean)
            End Get
            Set
                ' Stored alone, independent of the module flag.
                Me("p_PeriodCloseYNTransferProfit") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Third module flag with a True default, declared here rather than next to the other two.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property p_UseModulePeriodClose() As Boolean
            Get
                ' Returns the stored module flag.
                Return CType(Me("p_UseModulePeriodClose"),Boolean)
            End Get
            Set
                ' A change is held in memory until Save writes it.
                Me("p_UseModulePeriodClose") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Period-close account ID, independent of the other account IDs.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("L9000000")>  _
        Public Property p_PeriodCloseActNetProfitBS() As String
            Get
                ' Returns the stored ID.
                Return CType(Me("p_PeriodCloseActNetProfitBS"),String)
            End Get
            Set
                ' Any text is stored.
                Me("p_PeriodCloseActNetProfitBS") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last of the period-close account IDs. It has its own entry like the rest.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("A9000000")>  _
        Public Property p_PeriodCloseActNetCashBS() As String
            Get
                ' Returns the stored ID as text.
                Return CType(Me("p_PeriodCloseActNetCashBS"),String)
            End Get
            Set
                ' Changing it leaves p_PeriodCloseActNetCashCF as it was.
                Me("p_PeriodCloseActNetCashBS") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read the same way as MainStorageConnectionString, resolved under |DataDirectory| to
        ''' Databases\Library.sdf.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\Databases\Library.sdf")>  _
        Public ReadOnly Property LibraryConnectionString() As String
            Get
                ' Looked up in connectionStrings by the class name and this setting name, as the
                ' other two connection strings are.
                Return CType(Me("LibraryConnectionString"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Report view ID text, empty by default and stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RepViewerSelRepViewID() As String
            Get
                ' Returns the stored ID. Nothing here checks that a view with that ID exists.
                Return CType(Me("RepViewerSelRepViewID"),String)
            End Get
            Set
                ' Persists past the current run only through Save.
                Me("RepViewerSelRepViewID") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Recent ID text, empty by default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RepLinesRecentID() As String
            Get
                ' Returns the stored text.
                Return CType(Me("RepLinesRecentID"),String)
            End Get
            Set
                ' Replaces the previous ID. No list of earlier IDs is kept here.
                Me("RepLinesRecentID") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Folder text, empty by default. It has no tie to the |DataDirectory| value used by the
        ''' connection strings.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AppDbFolder() As String
            Get
                ' Returns the folder text as saved.
                Return CType(Me("AppDbFolder"),String)
            End Get
            Set
                ' No existence check is made on the assigned folder.
                Me("AppDbFolder") = value
            End Set
        End Property
        
        ''' <summary>
        ''' File name text for main storage, empty by default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AppDbFileMainStorage() As String
            Get
                ' Returns the stored text.
                Return CType(Me("AppDbFileMainStorage"),String)
            End Get
            Set
                ' Assigning it leaves MainStorageConnectionString unchanged.
                Me("AppDbFileMainStorage") = value
            End Set
        End Property
        
        ''' <summary>
        ''' File name text for the library, empty by default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AppDbFileLibrary() As String
            Get
                ' Returns the stored text.
                Return CType(Me("AppDbFileLibrary"),String)
            End Get
            Set
                ' Assigning it leaves LibraryConnectionString unchanged.
                Me("AppDbFileLibrary") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A separate, user-scoped, writable setting. Assigning it leaves
        ''' MainStorageConnectionString unchanged, and that one cannot be assigned at all because it
        ''' is read-only.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AppDbMainStorageConnString() As String
            Get
                ' Returns the user's own connection text, not the configured
                ' MainStorageConnectionString.
                Return CType(Me("AppDbMainStorageConnString"),String)
            End Get
            Set
                ' Stored per user, so each account can keep its own connection text.
                Me("AppDbMainStorageConnString") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of LibraryConnectionString in the same way that AppDbMainStorageConnString
        ''' is independent of MainStorageConnectionString.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AppDbLibraryConnString() As String
            Get
                ' Returns the user's own library connection text.
                Return CType(Me("AppDbLibraryConnString"),String)
            End Get
            Set
                ' Stored per user and written by Save.
                Me("AppDbLibraryConnString") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of extFileStrSep even though both default to a comma.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(",")>  _
        Public Property ImportExportWizDefSepStr() As String
            Get
                ' Returns the wizard separator, a comma on a fresh profile.
                Return CType(Me("ImportExportWizDefSepStr"),String)
            End Get
            Set
                ' Any separator text is stored, including more than one character.
                Me("ImportExportWizDefSepStr") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a False default, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ImportExportWizDefFirstRow() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("ImportExportWizDefFirstRow"),Boolean)
            End Get
            Set
                ' Held in memory until Save.
                Me("ImportExportWizDefFirstRow") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Path text with an empty default. No existence check is made.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportWizDefPath() As String
            Get
                ' Returns the stored path.
                Return CType(Me("ImportExportWizDefPath"),String)
            End Get
            Set
                ' Stored per user.
                Me("ImportExportWizDefPath") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Column-width text with no default list, unlike mdFileRepLinesWidths with its fourteen
        ''' widths.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ActualsFormColWidths() As String
            Get
                ' Returns the stored width text unchanged.
                Return CType(Me("ActualsFormColWidths"),String)
            End Get
            Set
                ' Any text is stored, whatever its count or separator.
                Me("ActualsFormColWidths") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal, and the default is parsed with invariant culture, so the dot is the decimal
        ''' mark whatever the user's regional settings are. Decimal keeps 0.05 exact. In every
        ''' default pair with the same suffix, the High value is positive and the Low value
        ''' negative. Nothing checks that Low is below High.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property OptionsThrHigh11() As Decimal
            Get
                ' A boxed Decimal comes back unchanged and keeps its scale, so the default reads
                ' back as 0.05, not 0.0500.
                Return CType(Me("OptionsThrHigh11"),Decimal)
            End Get
            Set
                ' Assigning a Double literal needs a conversion to Decimal in the caller first;
                ' once converted, the exact Decimal is stored.
                Me("OptionsThrHigh11") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same default as OptionsThrHigh11, 0.05, but a separate entry.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property OptionsThrHigh12() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh12"),Decimal)
            End Get
            Set
                ' Stored alone. OptionsThrLow12 is not adjusted.
                Me("OptionsThrHigh12") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.3, which together with OptionsThrLow13's -0.1 gives a band 0.4 wide.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.3")>  _
        Public Property OptionsThrHigh13() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh13"),Decimal)
            End Get
            Set
                ' Any Decimal is stored, including a value below its Low partner.
                Me("OptionsThrHigh13") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.1. With OptionsThrLow14 at -0.3, the default band is 0.4 wide, the same width
        ''' as suffix 3 but on the opposite side.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property OptionsThrHigh14() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh14"),Decimal)
            End Get
            Set
                ' Held in memory until Save.
                Me("OptionsThrHigh14") = value
            End Set
        End Property
        
        ''' <summary>
        ''' For each suffix, every 2x default is at least as far from zero as its 1x partner. For
        ''' example, OptionsThrHigh23 is 0.5 against 0.3 for OptionsThrHigh13, and OptionsThrLow24
        ''' is -0.5 against -0.3 for OptionsThrLow14.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property OptionsThrHigh21() As Decimal
            Get
                ' Returns 0.1 by default, twice OptionsThrHigh11's 0.05.
                Return CType(Me("OptionsThrHigh21"),Decimal)
            End Get
            Set
                ' Stored independently of OptionsThrHigh11, so the 2x value can end up below the
                ' 1x value without error.
                Me("OptionsThrHigh21") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.1, twice OptionsThrHigh12's 0.05.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property OptionsThrHigh22() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh22"),Decimal)
            End Get
            Set
                ' Stored per user.
                Me("OptionsThrHigh22") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.5 against OptionsThrHigh13's 0.3.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property OptionsThrHigh23() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh23"),Decimal)
            End Get
            Set
                ' No check against OptionsThrHigh13 or OptionsThrLow23.
                Me("OptionsThrHigh23") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.2, twice OptionsThrHigh14's 0.1.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.2")>  _
        Public Property OptionsThrHigh24() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh24"),Decimal)
            End Get
            Set
                ' Any Decimal is stored.
                Me("OptionsThrHigh24") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The defaults are not mirror images of the High ones. OptionsThrHigh13 is 0.3 but
        ''' OptionsThrLow13 is -0.1, and OptionsThrHigh14 is 0.1 but OptionsThrLow14 is -0.3.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.05")>  _
        Public Property OptionsThrLow11() As Decimal
            Get
                ' Returns -0.05 by default, so the default band for suffix 1 runs from -0.05 to
                ' 0.05, 0.1 wide.
                Return CType(Me("OptionsThrLow11"),Decimal)
            End Get
            Set
                ' A positive value is accepted here, even one above OptionsThrHigh11.
                Me("OptionsThrLow11") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.05, matching OptionsThrLow11.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.05")>  _
        Public Property OptionsThrLow12() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow12"),Decimal)
            End Get
            Set
                ' Stored alone. OptionsThrHigh12 is not adjusted.
                Me("OptionsThrLow12") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.1, a third of OptionsThrHigh13's magnitude.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.1")>  _
        Public Property OptionsThrLow13() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow13"),Decimal)
            End Get
            Set
                ' Any Decimal is stored.
                Me("OptionsThrLow13") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.3.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.3")>  _
        Public Property OptionsThrLow14() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow14"),Decimal)
            End Get
            Set
                ' Held in memory until Save.
                Me("OptionsThrLow14") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The 2x lows follow the same pattern: -0.1 against -0.05 for suffixes 1, 2, 5 and 6, and
        ''' -0.2 against -0.1 for suffix 3.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.1")>  _
        Public Property OptionsThrLow21() As Decimal
            Get
                ' Returns -0.1 by default.
                Return CType(Me("OptionsThrLow21"),Decimal)
            End Get
            Set
                ' Stored independently of OptionsThrLow11.
                Me("OptionsThrLow21") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.1 for suffix 2.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.1")>  _
        Public Property OptionsThrLow22() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow22"),Decimal)
            End Get
            Set
                ' Stored per user.
                Me("OptionsThrLow22") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.2 for suffix 3. Its High partner, OptionsThrHigh23, is 0.5, so the default 2x
        ''' band for suffix 3 is 0.7 wide.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.2")>  _
        Public Property OptionsThrLow23() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow23"),Decimal)
            End Get
            Set
                ' No ordering check against OptionsThrLow13.
                Me("OptionsThrLow23") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.5. With OptionsThrHigh24 at 0.2, the default 2x band for suffix 4 is also 0.7
        ''' wide.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.5")>  _
        Public Property OptionsThrLow24() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow24"),Decimal)
            End Get
            Set
                ' Any Decimal is stored.
                Me("OptionsThrLow24") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The colour settings are declared in the order 2, 1, 0. Declaration order has no effect,
        ''' because every value is looked up by name.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSalmon")>  _
        Public Property OptionsThrColor2() As Global.System.Drawing.Color
            Get
                ' LightSalmon is a known colour, so it is saved by name and reads back equal to
                ' Color.LightSalmon.
                Return CType(Me("OptionsThrColor2"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone. OptionsThrColor1 and OptionsThrColor0 keep their own values.
                Me("OptionsThrColor2") = value
            End Set
        End Property
        
        ''' <summary>
        ''' LightYellow default, also used by OptionsDefLineColourLevel6.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightYellow")>  _
        Public Property OptionsThrColor1() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsThrColor1"),Global.System.Drawing.Color)
            End Get
            Set
                ' Changing it does not change OptionsDefLineColourLevel6, even though both share a
                ' default.
                Me("OptionsThrColor1") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PaleGreen default, the same as OptionsDefLineColourLevel1.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PaleGreen")>  _
        Public Property OptionsThrColor0() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsThrColor0"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("OptionsThrColor0") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Line colours exist for levels 0 to 9 only. Each level is a separate setting with the
        ''' number in its name, so no setting exists for a level above 9.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("NavajoWhite")>  _
        Public Property OptionsDefLineColourLevel0() As Global.System.Drawing.Color
            Get
                ' Choosing a colour from a level number needs either a Select Case or a name
                ' lookup such as Me("OptionsDefLineColourLevel" & n). With n = 10, that lookup
                ' throws SettingsPropertyNotFoundException.
                Return CType(Me("OptionsDefLineColourLevel0"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone. The other nine levels keep their own values.
                Me("OptionsDefLineColourLevel0") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PaleGreen default, the same as OptionsThrColor0.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PaleGreen")>  _
        Public Property OptionsDefLineColourLevel1() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel1"),Global.System.Drawing.Color)
            End Get
            Set
                ' Independent of OptionsThrColor0.
                Me("OptionsDefLineColourLevel1") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gainsboro default, also used by UITheme3DefChildWindowBackColor.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gainsboro")>  _
        Public Property OptionsDefLineColourLevel2() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel2"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("OptionsDefLineColourLevel2") = value
            End Set
        End Property
        
        ''' <summary>
        ''' LightBlue default for level 3.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightBlue")>  _
        Public Property OptionsDefLineColourLevel3() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel3"),Global.System.Drawing.Color)
            End Get
            Set
                ' Held in memory until Save.
                Me("OptionsDefLineColourLevel3") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Khaki default for level 4.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Khaki")>  _
        Public Property OptionsDefLineColourLevel4() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel4"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("OptionsDefLineColourLevel4") = value
            End Set
        End Property
        
        ''' <summary>
        ''' LemonChiffon default for level 5. Levels 6 to 9 are declared further down, which makes
        ''' no difference to lookup.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LemonChiffon")>  _
        Public Property OptionsDefLineColourLevel5() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel5"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("OptionsDefLineColourLevel5") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rules as OptionsThrHigh11 to OptionsThrHigh14: Decimal, parsed with invariant
        ''' culture, and not checked against its Low partner.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property OptionsThrHigh15() As Decimal
            Get
                ' Returns 0.05 by default, the same as OptionsThrHigh11.
                Return CType(Me("OptionsThrHigh15"),Decimal)
            End Get
            Set
                ' Any Decimal is stored.
                Me("OptionsThrHigh15") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.05 for suffix 6.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property OptionsThrHigh16() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh16"),Decimal)
            End Get
            Set
                ' Stored per user.
                Me("OptionsThrHigh16") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.1, twice OptionsThrHigh15's 0.05.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property OptionsThrHigh25() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh25"),Decimal)
            End Get
            Set
                ' Stored independently of OptionsThrHigh15.
                Me("OptionsThrHigh25") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0.1, twice OptionsThrHigh16's 0.05.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property OptionsThrHigh26() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrHigh26"),Decimal)
            End Get
            Set
                ' Any Decimal is stored.
                Me("OptionsThrHigh26") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rules as OptionsThrLow11 to OptionsThrLow14.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.05")>  _
        Public Property OptionsThrLow15() As Decimal
            Get
                ' Returns -0.05 by default, so suffix 5's default band is 0.1 wide, like suffix
                ' 1's.
                Return CType(Me("OptionsThrLow15"),Decimal)
            End Get
            Set
                ' A value above OptionsThrHigh15 is accepted.
                Me("OptionsThrLow15") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.05 for suffix 6.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.05")>  _
        Public Property OptionsThrLow16() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow16"),Decimal)
            End Get
            Set
                ' Stored per user.
                Me("OptionsThrLow16") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.1 for suffix 5's 2x low.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.1")>  _
        Public Property OptionsThrLow25() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow25"),Decimal)
            End Get
            Set
                ' Stored independently of OptionsThrLow15.
                Me("OptionsThrLow25") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default -0.1 for suffix 6's 2x low.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-0.1")>  _
        Public Property OptionsThrLow26() As Decimal
            Get
                ' Returns the stored threshold.
                Return CType(Me("OptionsThrLow26"),Decimal)
            End Get
            Set
                ' Any Decimal is stored.
                Me("OptionsThrLow26") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Persisted per user. Once a True is saved, it is still True at the next start until
        ''' something sets it back to False.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AppNeedsRecalculate() As Boolean
            Get
                ' Returns the stored flag, False on a fresh profile.
                Return CType(Me("AppNeedsRecalculate"),Boolean)
            End Get
            Set
                ' Assigning False is what clears a saved True. Save must then run for the cleared
                ' value to persist.
                Me("AppNeedsRecalculate") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text with an empty default, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AppLicHolder() As String
            Get
                ' Returns the stored text.
                Return CType(Me("AppLicHolder"),String)
            End Get
            Set
                ' Any text is stored.
                Me("AppLicHolder") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text with an empty default, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AppLicKey() As String
            Get
                ' Returns the stored text unchanged.
                Return CType(Me("AppLicKey"),String)
            End Get
            Set
                ' Stored in the per-user file with the other user settings.
                Me("AppLicKey") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date setting whose default text is parsed by the Date converter when no saved value
        ''' exists.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1099-01-01")>  _
        Public Property AppLicValidDate() As Date
            Get
                ' Date is a structure, so the value read is a copy. Its Kind is Unspecified, and
                ' DateTime comparisons compare ticks only, ignoring Kind.
                Return CType(Me("AppLicValidDate"),Date)
            End Get
            Set
                ' Any Date is stored.
                Me("AppLicValidDate") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer with a default of 0, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AppLicType() As Integer
            Get
                ' Returns the stored Integer.
                Return CType(Me("AppLicType"),Integer)
            End Get
            Set
                ' No range check.
                Me("AppLicType") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer with a default of 0, separate from AppLicType.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AppLicSwitch() As Integer
            Get
                ' Returns the stored Integer.
                Return CType(Me("AppLicSwitch"),Integer)
            End Get
            Set
                ' Stored alone.
                Me("AppLicSwitch") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Application-scoped and read-only. It can be changed only in the application
        ''' configuration file.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example")>  _
        Public ReadOnly Property HelpSupportWWW() As String
            Get
                ' Returned as text. Nothing here checks that it is a well-formed URI, so a caller
                ' that opens it should validate it first, for example with Uri.TryCreate.
                Return CType(Me("HelpSupportWWW"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Boolean with a True default, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MainToolStripAutoOpenReps() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("MainToolStripAutoOpenReps"),Boolean)
            End Get
            Set
                ' Held in memory until Save.
                Me("MainToolStripAutoOpenReps") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of RepViewerSidebar, even though both default to True.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MainToolStripViewSidebar() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("MainToolStripViewSidebar"),Boolean)
            End Get
            Set
                ' Stored per user.
                Me("MainToolStripViewSidebar") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of RepViewerCharts.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MainToolStripViewGraphs() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("MainToolStripViewGraphs"),Boolean)
            End Get
            Set
                ' Stored alone.
                Me("MainToolStripViewGraphs") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Folder text with an empty default, separate from SettingsPublishToExcelCustomSubFolder.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OptionsExcelPublishCustomFolder() As String
            Get
                ' Returns the stored folder text.
                Return CType(Me("OptionsExcelPublishCustomFolder"),String)
            End Get
            Set
                ' No existence check is made.
                Me("OptionsExcelPublishCustomFolder") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored without a leading dot.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("xlsx")>  _
        Public Property OptionsExcelDefExt() As String
            Get
                ' Path.ChangeExtension adds the dot when it is missing, so "Report" with this
                ' default becomes "Report.xlsx".
                Return CType(Me("OptionsExcelDefExt"),String)
            End Get
            Set
                ' Text with a leading dot is also stored as given.
                Me("OptionsExcelDefExt") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property OptionsExcelOutline() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("OptionsExcelOutline"),Boolean)
            End Get
            Set
                ' Stored per user.
                Me("OptionsExcelOutline") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The UITheme1Def entries hold a full set of theme colours: main window, main tool strip,
        ''' child window, child tool strip, child title bar, grid header back and grid header fore.
        ''' They are ordinary writable user settings, so Save persists a change to them just as it
        ''' does for the current UITheme colours.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property UITheme1DefMainWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Returns White unless a different colour was saved.
                Return CType(Me("UITheme1DefMainWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Writes only this entry. UIThemeMainWindowBackColor is separate.
                Me("UITheme1DefMainWindowBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' White, whereas the current UIThemeMainToolStripBackColor defaults to the system colour
        ''' Control.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property UITheme1DefMainToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme1DefMainToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme1DefMainToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' WhiteSmoke, the same as the current child window default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WhiteSmoke")>  _
        Public Property UITheme1DefChildWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme1DefChildWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme1DefChildWindowBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' WhiteSmoke, whereas the current child tool strip default is 225, 233, 240.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WhiteSmoke")>  _
        Public Property UITheme1DefChildToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme1DefChildToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme1DefChildToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same 191, 205, 219 triple as the current title-bar default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 205, 219")>  _
        Public Property UITheme1DefChildTitleBarBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme1DefChildTitleBarBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme1DefChildTitleBarBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Theme group 2 main window colour, White by default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property UITheme2DefMainWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme2DefMainWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme2DefMainWindowBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UITheme2DefMainToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the colour stored under this name.
                Return CType(Me("UITheme2DefMainToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Writes only this entry. Theme groups 1 and 3 keep their tool-strip colours.
                Me("UITheme2DefMainToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' WhiteSmoke, the same as in theme group 1.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("WhiteSmoke")>  _
        Public Property UITheme2DefChildWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme2DefChildWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme2DefChildWindowBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UITheme2DefChildToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the colour stored under this name.
                Return CType(Me("UITheme2DefChildToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Writes only this entry.
                Me("UITheme2DefChildToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same title-bar triple as theme group 1.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("191, 205, 219")>  _
        Public Property UITheme2DefChildTitleBarBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme2DefChildTitleBarBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme2DefChildTitleBarBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Theme group 3 uses 244, 247, 252 for both the main window and the main tool strip. The
        ''' two are still separate entries.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("244, 247, 252")>  _
        Public Property UITheme3DefMainWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour, alpha 255 with the default.
                Return CType(Me("UITheme3DefMainWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme3DefMainWindowBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same triple as UITheme3DefMainWindowBackColor.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("244, 247, 252")>  _
        Public Property UITheme3DefMainToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme3DefMainToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Changing it leaves UITheme3DefMainWindowBackColor unchanged.
                Me("UITheme3DefMainToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gainsboro, the same as OptionsDefLineColourLevel2.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gainsboro")>  _
        Public Property UITheme3DefChildWindowBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme3DefChildWindowBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme3DefChildWindowBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' LightSlateGray for theme group 3's child tool strip.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSlateGray")>  _
        Public Property UITheme3DefChildToolStripBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme3DefChildToolStripBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme3DefChildToolStripBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SteelBlue, unlike the 191, 205, 219 title bar of groups 1 and 2.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SteelBlue")>  _
        Public Property UITheme3DefChildTitleBarBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme3DefChildTitleBarBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme3DefChildTitleBarBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' FontConverter parses the family, size and optional style from this text. The same format
        ''' is kept when a changed Font is saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tahoma, 9pt")>  _
        Public Property UIThemeWindowFont() As Global.System.Drawing.Font
            Get
                ' CType here is a reference cast to Font and creates no new Font object.
                Return CType(Me("UIThemeWindowFont"),Global.System.Drawing.Font)
            End Get
            Set
                ' On Save, FontConverter writes the font as family, size with unit and, when it is
                ' not Regular, its style. A Bold 9-point Tahoma is saved in the same form as
                ' UIThemeControlFont's default.
                Me("UIThemeWindowFont") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same family and size as UIThemeWindowFont, with Bold added.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tahoma, 9pt, style=Bold")>  _
        Public Property UIThemeControlFont() As Global.System.Drawing.Font
            Get
                ' Returns the stored font.
                Return CType(Me("UIThemeControlFont"),Global.System.Drawing.Font)
            End Get
            Set
                ' Stored independently of UIThemeWindowFont.
                Me("UIThemeControlFont") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Fractional point sizes such as 8.25 are valid, and the dot is read with invariant
        ''' culture.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tahoma, 8.25pt")>  _
        Public Property UIThemeGridFont() As Global.System.Drawing.Font
            Get
                ' At 96 DPI, 8.25 points is exactly 11 pixels, since 8.25 × 96 ÷ 72 = 11.
                Return CType(Me("UIThemeGridFont"),Global.System.Drawing.Font)
            End Get
            Set
                ' Any Font is stored, whatever its size.
                Me("UIThemeGridFont") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Byte, so only 0 to 255 can be stored. Nothing here limits it to the numbered
        ''' UITheme1Def, UITheme2Def and UITheme3Def groups.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property UIThemeNumber() As Byte
            Get
                ' Returns 0 on a fresh profile.
                Return CType(Me("UIThemeNumber"),Byte)
            End Get
            Set
                ' Any Byte is stored, including numbers with no matching UITheme Def group.
                Me("UIThemeNumber") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default is a fixed absolute path, not one resolved under |DataDirectory| like the
        ''' connection strings.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("E:\BrataVel-DebugDataFolder")>  _
        Public Property AppDebugDataDirectory() As String
            Get
                ' Returned as text. Nothing here checks that the folder exists.
                Return CType(Me("AppDebugDataDirectory"),String)
            End Get
            Set
                ' Stored per user, so each account can point elsewhere.
                Me("AppDebugDataDirectory") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Equal components give a neutral grey. This matches UITheme1DefGridHeadersBackColor.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("224, 224, 224")>  _
        Public Property UIThemeGridHeadersBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UIThemeGridHeadersBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UIThemeGridHeadersBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same grey as the current grid header default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("224, 224, 224")>  _
        Public Property UITheme1DefGridHeadersBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme1DefGridHeadersBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme1DefGridHeadersBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Silver for theme group 2's grid headers.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")>  _
        Public Property UITheme2DefGridHeadersBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme2DefGridHeadersBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme2DefGridHeadersBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SlateGray for theme group 3's grid headers.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SlateGray")>  _
        Public Property UITheme3DefGridHeadersBackColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme3DefGridHeadersBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme3DefGridHeadersBackColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Black text on the grey header by default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property UIThemeGridHeadersForeColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UIThemeGridHeadersForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UIThemeGridHeadersForeColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Black, matching the current header text default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property UITheme1DefGridHeadersForeColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme1DefGridHeadersForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme1DefGridHeadersForeColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' White header text for theme group 2, on a Silver header.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property UITheme2DefGridHeadersForeColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme2DefGridHeadersForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("UITheme2DefGridHeadersForeColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' White header text for theme group 3, on a SlateGray header.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property UITheme3DefGridHeadersForeColor() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("UITheme3DefGridHeadersForeColor"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("UITheme3DefGridHeadersForeColor") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Level 6 has the same default as OptionsThrColor1, and levels 8 and 9 both default to
        ''' White. The defaults do not have to be distinct.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightYellow")>  _
        Public Property OptionsDefLineColourLevel6() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour, LightYellow by default.
                Return CType(Me("OptionsDefLineColourLevel6"),Global.System.Drawing.Color)
            End Get
            Set
                ' Independent of OptionsThrColor1.
                Me("OptionsDefLineColourLevel6") = value
            End Set
        End Property
        
        ''' <summary>
        ''' AliceBlue default for level 7.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AliceBlue")>  _
        Public Property OptionsDefLineColourLevel7() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel7"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored per user.
                Me("OptionsDefLineColourLevel7") = value
            End Set
        End Property
        
        ''' <summary>
        ''' White default for level 8, shared with level 9.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property OptionsDefLineColourLevel8() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel8"),Global.System.Drawing.Color)
            End Get
            Set
                ' Changing level 8 leaves level 9 White.
                Me("OptionsDefLineColourLevel8") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Level 9, the highest level with a colour setting.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property OptionsDefLineColourLevel9() As Global.System.Drawing.Color
            Get
                ' Returns the stored colour.
                Return CType(Me("OptionsDefLineColourLevel9"),Global.System.Drawing.Color)
            End Get
            Set
                ' Stored alone.
                Me("OptionsDefLineColourLevel9") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default, separate from ScannerAutoMode.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScannerAutoRegister() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("ScannerAutoRegister"),Boolean)
            End Get
            Set
                ' Stored per user.
                Me("ScannerAutoRegister") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default, separate from MainToolStripViewSidebar.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RepViewerSidebar() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("RepViewerSidebar"),Boolean)
            End Get
            Set
                ' Held in memory until Save.
                Me("RepViewerSidebar") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RepViewerCharts() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("RepViewerCharts"),Boolean)
            End Get
            Set
                ' Stored per user.
                Me("RepViewerCharts") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RepTemplatesSidePanel() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("RepTemplatesSidePanel"),Boolean)
            End Get
            Set
                ' Stored alone.
                Me("RepTemplatesSidePanel") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to 0. Like RepViewerChartsHeight, it is an Integer with no range check here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RepViewerSidebarWidth() As Integer
            Get
                ' Returns the stored Integer, or 0 where nothing has been saved.
                Return CType(Me("RepViewerSidebarWidth"),Integer)
            End Get
            Set
                ' Negative widths are stored as given.
                Me("RepViewerSidebarWidth") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer height with a default of 0.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RepViewerChartsHeight() As Integer
            Get
                ' Returns the stored Integer.
                Return CType(Me("RepViewerChartsHeight"),Integer)
            End Get
            Set
                ' No range check.
                Me("RepViewerChartsHeight") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Application-scoped and read-only at run time.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("32")>  _
        Public ReadOnly Property RepViewerMaxTabs() As Integer
            Get
                ' Every user of the installation reads 32 unless the configuration file sets
                ' another number.
                Return CType(Me("RepViewerMaxTabs"),Integer)
            End Get
        End Property
        
        ''' <summary>
        ''' Folder text with an empty default, separate from OptionsExcelPublishCustomFolder.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SettingsPublishToExcelCustomSubFolder() As String
            Get
                ' Returns the stored text.
                Return CType(Me("SettingsPublishToExcelCustomSubFolder"),String)
            End Get
            Set
                ' Neither this setter nor the other folder's setter combines or checks the two
                ' paths.
                Me("SettingsPublishToExcelCustomSubFolder") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer, defaulting to 1. Under Visual Basic's checked arithmetic, adding 1 to
        ''' 2,147,483,647 throws OverflowException.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property OptionsExcelPublishVersionCounter() As Integer
            Get
                ' Starts at 1 on a fresh profile. An increment lasts past the current run only
                ' once Save has run.
                Return CType(Me("OptionsExcelPublishVersionCounter"),Integer)
            End Get
            Set
                ' Any Integer is stored, including values lower than the current one.
                Me("OptionsExcelPublishVersionCounter") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Byte with a default of 0. Only 0 to 255 can be stored, and no check limits it further.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OptionsExcelPublishLocation() As Byte
            Get
                ' Returns the stored Byte.
                Return CType(Me("OptionsExcelPublishLocation"),Byte)
            End Get
            Set
                ' Stored per user.
                Me("OptionsExcelPublishLocation") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte with a default of 0, separate from OptionsExcelPublishLocation.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property OptionsExcelPublishVersioning() As Byte
            Get
                ' Returns the stored Byte.
                Return CType(Me("OptionsExcelPublishVersioning"),Byte)
            End Get
            Set
                ' Values 0 to 255 are accepted.
                Me("OptionsExcelPublishVersioning") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AppUpdateCheckOnStartupYN() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("AppUpdateCheckOnStartupYN"),Boolean)
            End Get
            Set
                ' Stored per user.
                Me("AppUpdateCheckOnStartupYN") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A pipe-separated list of five names. It is application-scoped and read-only.
        ''' ImportExportAccountsFieldsRequired also holds five entries, so the n-th flag lines up
        ''' with the n-th name. Adding, removing or moving a name here needs the same change there.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AccountID|FSI|Description1|Description2|AccountType")>  _
        Public ReadOnly Property ImportExportAccountsFieldNames() As String
            Get
                ' Splitting the default on "|" gives five names: index 0 is AccountID and index 4
                ' is AccountType.
                Return CType(Me("ImportExportAccountsFieldNames"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Empty by default. Nothing here ties its length or separator to
        ''' ImportExportAccountsFieldNames. The other *CustomHeaders settings behave the same way.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportAccountsCustomHeaders() As String
            Get
                ' The default holds no header names. Any headers come from a value saved for this
                ' user.
                Return CType(Me("ImportExportAccountsCustomHeaders"),String)
            End Get
            Set
                ' Stored per user. ImportExportAccountsFieldNames cannot be changed at run time.
                Me("ImportExportAccountsCustomHeaders") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Five pipe-separated names, matched one to one by ImportExportCentresFieldsRequired. Keep
        ''' the counts equal.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("CentreID|ParentID|Description|Manager|BusinessUnit")>  _
        Public ReadOnly Property ImportExportCentresFieldNames() As String
            Get
                ' Index 1 is ParentID and index 4 is BusinessUnit. With the default flags, indices
                ' 0 and 2 are the True ones.
                Return CType(Me("ImportExportCentresFieldNames"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Custom header text for cost centres, with no default list.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportCentresCustomHeaders() As String
            Get
                ' Returns the stored text.
                Return CType(Me("ImportExportCentresCustomHeaders"),String)
            End Get
            Set
                ' Any text is stored, whatever its count or separator.
                Me("ImportExportCentresCustomHeaders") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Two names, matched by the two flags in ImportExportScenariosFieldsRequired.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ScenarioID|Description")>  _
        Public ReadOnly Property ImportExportScenariosFieldNames() As String
            Get
                ' Splitting on "|" gives ScenarioID at index 0 and Description at index 1.
                Return CType(Me("ImportExportScenariosFieldNames"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Custom header text for scenarios, with no default list.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportScenariosCustomHeaders() As String
            Get
                ' Returns the stored text.
                Return CType(Me("ImportExportScenariosCustomHeaders"),String)
            End Get
            Set
                ' Stored per user.
                Me("ImportExportScenariosCustomHeaders") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Six pipe-separated names, matched by the six flags in ImportExportActualsFieldsRequired.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PeriodDec|AccountID|CentreID|ProjectID|CreditYN|Amount")>  _
        Public ReadOnly Property ImportExportActualsFieldNames() As String
            Get
                ' Index 4 is CreditYN, a name that both AsCols name lists also contain.
                Return CType(Me("ImportExportActualsFieldNames"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Custom header text for actuals, with no default list.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportActualsCustomHeaders() As String
            Get
                ' Returns the stored text.
                Return CType(Me("ImportExportActualsCustomHeaders"),String)
            End Get
            Set
                ' Stored per user.
                Me("ImportExportActualsCustomHeaders") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nineteen pipe-separated names, matched by nineteen flags in
        ''' ImportExportRepTemplatesFieldsRequired. With that many entries, an insertion in the
        ''' middle shifts every later flag, so count positions when editing.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RepTemplateID|FSI|UserLineID|Description1|Description2|Level|LineOrder|LineFunction|LineType|Subtract|Reverse|Hidden|ThrLow1|ThrLow2|ThrHigh1|ThrHigh2|ThrIsAmount|LineColour|LineStyle")>  _
        Public ReadOnly Property ImportExportRepTemplatesFieldNames() As String
            Get
                ' Zero-based, index 6 is LineOrder, and ThrLow1, ThrLow2, ThrHigh1 and ThrHigh2
                ' occupy indices 12 to 15.
                Return CType(Me("ImportExportRepTemplatesFieldNames"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Custom header text for report templates, with no default list.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportRepTemplatesCustomHeaders() As String
            Get
                ' Returns the stored text.
                Return CType(Me("ImportExportRepTemplatesCustomHeaders"),String)
            End Get
            Set
                ' Stored per user.
                Me("ImportExportRepTemplatesCustomHeaders") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The five flags follow the order of ImportExportAccountsFieldNames. With the default,
        ''' AccountID, Description1 and AccountType are marked True; FSI and Description2 are marked
        ''' False.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True|False|True|False|True")>  _
        Public ReadOnly Property ImportExportAccountsFieldsRequired() As String
            Get
                ' Boolean.Parse on each piece ignores case and surrounding white space, so "True"
                ' and " true" both read as True. Any other word throws FormatException.
                Return CType(Me("ImportExportAccountsFieldsRequired"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' By position, CentreID and Description are marked True; ParentID, Manager and
        ''' BusinessUnit are marked False.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True|False|True|False|False")>  _
        Public ReadOnly Property ImportExportCentresFieldsRequired() As String
            Get
                ' Zero-based, indices 0 and 2 are True with the default.
                Return CType(Me("ImportExportCentresFieldsRequired"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Two flags, both True, one for each scenario field name.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True|True")>  _
        Public ReadOnly Property ImportExportScenariosFieldsRequired() As String
            Get
                ' Returns the configured flag text.
                Return CType(Me("ImportExportScenariosFieldsRequired"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Unlike its field-name list, this one is user-scoped and writable. A value a user has
        ''' saved stays even after the application configuration changes
        ''' ImportExportActualsFieldNames, so the two counts can then differ. By position, the
        ''' default marks PeriodDec, AccountID and Amount as True.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True|True|False|False|False|True")>  _
        Public Property ImportExportActualsFieldsRequired() As String
            Get
                ' Zero-based, indices 0, 1 and 5 are True with the default.
                Return CType(Me("ImportExportActualsFieldsRequired"),String)
            End Get
            Set
                ' A value with a different number of flags is stored without complaint.
                Me("ImportExportActualsFieldsRequired") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nineteen flags. Only the 1st (RepTemplateID) and the 7th (LineOrder) are True.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True|False|False|False|False|False|True|False|False|False|False|False|False|False|False|False|False|False|False")>  _
        Public ReadOnly Property ImportExportRepTemplatesFieldsRequired() As String
            Get
                ' Eighteen pipes separate the nineteen flags. When editing, check that this string
                ' and the name list have the same number of pipes.
                Return CType(Me("ImportExportRepTemplatesFieldsRequired"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Three names. Unlike ImportExportActualsFieldNames, it holds no PeriodDec or Amount
        ''' entry. Its three flags are in ImportExportActualsPeriodsAsColsFieldsRequired.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AccountID|CentreID|CreditYN")>  _
        Public ReadOnly Property ImportExportActualsPeriodsAsColsFieldNames() As String
            Get
                ' Splitting on "|" gives AccountID, CentreID and CreditYN at indices 0 to 2.
                Return CType(Me("ImportExportActualsPeriodsAsColsFieldNames"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Custom header text for the periods-as-columns layout, with no default list.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportActualsPeriodsAsColsCustomHeaders() As String
            Get
                ' Returns the stored text.
                Return CType(Me("ImportExportActualsPeriodsAsColsCustomHeaders"),String)
            End Get
            Set
                ' Stored per user.
                Me("ImportExportActualsPeriodsAsColsCustomHeaders") = value
            End Set
        End Property
        
        ''' <summary>
        ''' User-scoped and writable like ImportExportActualsFieldsRequired, so a saved value can
        ''' drift from the read-only name list. The default marks only AccountID, the first name.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True|False|False")>  _
        Public Property ImportExportActualsPeriodsAsColsFieldsRequired() As String
            Get
                ' Index 0 is True and indices 1 and 2 are False with the default.
                Return CType(Me("ImportExportActualsPeriodsAsColsFieldsRequired"),String)
            End Get
            Set
                ' A value of any length is stored. It is not checked against the three names.
                Me("ImportExportActualsPeriodsAsColsFieldsRequired") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Two names, matched by the two flags in ImportExportActualsCentresAsColsFieldsRequired.
        ''' Only AccountID is marked True.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AccountID|CreditYN")>  _
        Public ReadOnly Property ImportExportActualsCentresAsColsFieldNames() As String
            Get
                ' Index 0 is AccountID and index 1 is CreditYN.
                Return CType(Me("ImportExportActualsCentresAsColsFieldNames"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Custom header text for the centres-as-columns layout.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ImportExportActualsCentresAsColsCustomHeaders() As String
            Get
                ' Returns the stored text.
                Return CType(Me("ImportExportActualsCentresAsColsCustomHeaders"),String)
            End Get
            Set
                ' Stored per user.
                Me("ImportExportActualsCentresAsColsCustomHeaders") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike ImportExportActualsPeriodsAsColsFieldsRequired, these flags are
        ''' application-scoped and read-only, so users cannot overwrite them.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True|False")>  _
        Public ReadOnly Property ImportExportActualsCentresAsColsFieldsRequired() As String
            Get
                ' Returns the configured flag text.
                Return CType(Me("ImportExportActualsCentresAsColsFieldsRequired"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Boolean with a True default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property StatusBarShowPeriod() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("StatusBarShowPeriod"),Boolean)
            End Get
            Set
                ' Stored per user.
                Me("StatusBarShowPeriod") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal, parsed with invariant culture, so 0.1 is held exactly.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property p_IntegrityAccuracy() As Decimal
            Get
                ' With the 0.1 default, a difference of 0.05 is below it and 0.15 above it, and
                ' neither comparison has a binary rounding error.
                Return CType(Me("p_IntegrityAccuracy"),Decimal)
            End Get
            Set
                ' Negative values are stored as given.
                Me("p_IntegrityAccuracy") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a True default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property p_IntegrityOnCCLevel() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("p_IntegrityOnCCLevel"),Boolean)
            End Get
            Set
                ' Stored per user.
                Me("p_IntegrityOnCCLevel") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date default is parsed with invariant culture in year-month-day form, so it does not
        ''' depend on regional settings. The same applies to the other Date settings.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")>  _
        Public Property AppLastUsedDate() As Date
            Get
                ' The value read is a copy of the stored Date, with Kind Unspecified.
                Return CType(Me("AppLastUsedDate"),Date)
            End Get
            Set
                ' Any Date is stored. On Save it is written back as invariant-culture text.
                Me("AppLastUsedDate") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a False default, stored per user.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AppBlackListed() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("AppBlackListed"),Boolean)
            End Get
            Set
                ' Stored alone.
                Me("AppBlackListed") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date setting with the same default text as AppLastUsedDate, but a separate entry.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")>  _
        Public Property AppUpdateLastCheck() As Date
            Get
                ' Returns a copy of the stored Date.
                Return CType(Me("AppUpdateLastCheck"),Date)
            End Get
            Set
                ' Stored per user.
                Me("AppUpdateLastCheck") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double, defaulting to 1. This declaration sets no unit and no lower bound.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property AppUpdateCheckFrequency() As Double
            Get
                ' Returns the stored Double, 1 on a fresh profile.
                Return CType(Me("AppUpdateCheckFrequency"),Double)
            End Get
            Set
                ' Zero, negative values and NaN are stored without complaint.
                Me("AppUpdateCheckFrequency") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean with a False default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AppStartAfterUpdate() As Boolean
            Get
                ' Returns the stored flag.
                Return CType(Me("AppStartAfterUpdate"),Boolean)
            End Get
            Set
                ' A True set here lasts past the current run only if Save runs.
                Me("AppStartAfterUpdate") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming MySettingsProperty. The module
    ''' is Friend, so only code in this assembly reaches the settings this way.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        ''' <summary>
        ''' HelpKeyword ties F1 help in Visual Studio to the My.Settings topic.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.SolnoLix.My.MySettings
            Get
                ' Reads Default and not defaultInstance, so the first use of My.Settings anywhere
                ' is what registers the auto-save handler.
                Return Global.SolnoLix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
