Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property ColoreCaratteri() As System.Drawing.Color
            Get
                Return CType(Me("ColoreCaratteri"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreCaratteri") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property ColoreEvidenziaParole() As System.Drawing.Color
            Get
                Return CType(Me("ColoreEvidenziaParole"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreEvidenziaParole") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Yellow")> _
        Public Property ColorePerEvidenziareSfondo() As System.Drawing.Color
            Get
                Return CType(Me("ColorePerEvidenziareSfondo"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColorePerEvidenziareSfondo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSkyBlue")> _
        Public Property ColorePulsantePremuto() As System.Drawing.Color
            Get
                Return CType(Me("ColorePulsantePremuto"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColorePulsantePremuto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Orange")> _
        Public Property ColoreScansione() As System.Drawing.Color
            Get
                Return CType(Me("ColoreScansione"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreScansione") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("SaddleBrown")> _
        Public Property ColoreSeparatoriLibreria() As System.Drawing.Color
            Get
                Return CType(Me("ColoreSeparatoriLibreria"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreSeparatoriLibreria") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LightYellow")> _
        Public Property ColoreSfondoBiblioteca() As System.Drawing.Color
            Get
                Return CType(Me("ColoreSfondoBiblioteca"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreSfondoBiblioteca") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("BurlyWood")> _
        Public Property ColoreSfondoLibreria() As System.Drawing.Color
            Get
                Return CType(Me("ColoreSfondoLibreria"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreSfondoLibreria") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property ColoreSfondoPaginaLibro() As System.Drawing.Color
            Get
                Return CType(Me("ColoreSfondoPaginaLibro"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreSfondoPaginaLibro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property ColoreSfondoTesto() As System.Drawing.Color
            Get
                Return CType(Me("ColoreSfondoTesto"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ColoreSfondoTesto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property EvidenziaParolaDuranteLettura() As Boolean
            Get
                Return CType(Me("EvidenziaParolaDuranteLettura"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("EvidenziaParolaDuranteLettura") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 20pt")> _
        Public Property FontTestoPagina() As System.Drawing.Font
            Get
                Return CType(Me("FontTestoPagina"), System.Drawing.Font)
            End Get
            Set(ByVal value As System.Drawing.Font)
                Me("FontTestoPagina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property ForeColorTestoPagina() As System.Drawing.Color
            Get
                Return CType(Me("ForeColorTestoPagina"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("ForeColorTestoPagina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("640, 480")> _
        Public Property FormVideoDimensione() As System.Drawing.Size
            Get
                Return CType(Me("FormVideoDimensione"), System.Drawing.Size)
            End Get
            Set(ByVal value As System.Drawing.Size)
                Me("FormVideoDimensione") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FormVideoMassimizzato() As Boolean
            Get
                Return CType(Me("FormVideoMassimizzato"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FormVideoMassimizzato") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("50, 50")> _
        Public Property FormVideoPosizione() As System.Drawing.Point
            Get
                Return CType(Me("FormVideoPosizione"), System.Drawing.Point)
            End Get
            Set(ByVal value As System.Drawing.Point)
                Me("FormVideoPosizione") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property ImmagineBiblioteca() As Integer
            Get
                Return CType(Me("ImmagineBiblioteca"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ImmagineBiblioteca") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property ImmagineFondinoBiblioteca() As Integer
            Get
                Return CType(Me("ImmagineFondinoBiblioteca"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ImmagineFondinoBiblioteca") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Interlinea() As Integer
            Get
                Return CType(Me("Interlinea"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Interlinea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Nuovo")> _
        Public Property LibroInUso() As String
            Get
                Return CType(Me("LibroInUso"), String)
            End Get
            Set(ByVal value As String)
                Me("LibroInUso") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property LibroSelezionato() As System.Drawing.Color
            Get
                Return CType(Me("LibroSelezionato"), System.Drawing.Color)
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me("LibroSelezionato") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MantieniEvidenziatoDuranteLettura() As Boolean
            Get
                Return CType(Me("MantieniEvidenziatoDuranteLettura"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MantieniEvidenziatoDuranteLettura") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ModalitaEvidenziare() As Integer
            Get
                Return CType(Me("ModalitaEvidenziare"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ModalitaEvidenziare") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ModalitaInput() As Integer
            Get
                Return CType(Me("ModalitaInput"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ModalitaInput") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("4")> _
        Public Property NumeroColonneLibreria() As Integer
            Get
                Return CType(Me("NumeroColonneLibreria"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NumeroColonneLibreria") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property NumeroRigheLibreria() As Integer
            Get
                Return CType(Me("NumeroRigheLibreria"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NumeroRigheLibreria") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property NumeroVoce() As Integer
            Get
                Return CType(Me("NumeroVoce"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("NumeroVoce") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 24pt")> _
        Public Property QualeFont() As System.Drawing.Font
            Get
                Return CType(Me("QualeFont"), System.Drawing.Font)
            End Get
            Set(ByVal value As System.Drawing.Font)
                Me("QualeFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property QuantePagineLibroCorrente() As Integer
            Get
                Return CType(Me("QuantePagineLibroCorrente"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QuantePagineLibroCorrente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RunTimeLibriConnectionString() As String
            Get
                Return CType(Me("RunTimeLibriConnectionString"), String)
            End Get
            Set(ByVal value As String)
                Me("RunTimeLibriConnectionString") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RunTimeLibroInUsoConnectionString() As String
            Get
                Return CType(Me("RunTimeLibroInUsoConnectionString"), String)
            End Get
            Set(ByVal value As String)
                Me("RunTimeLibroInUsoConnectionString") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ScansioneProfiloPulsante() As Boolean
            Get
                Return CType(Me("ScansioneProfiloPulsante"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ScansioneProfiloPulsante") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property SpessoreBordoScansione() As Integer
            Get
                Return CType(Me("SpessoreBordoScansione"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SpessoreBordoScansione") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property SpessoreSeparatoriLibreria() As Integer
            Get
                Return CType(Me("SpessoreSeparatoriLibreria"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SpessoreSeparatoriLibreria") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UsaCursoreManina() As Boolean
            Get
                Return CType(Me("UsaCursoreManina"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UsaCursoreManina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UsaFondinoLibro() As Boolean
            Get
                Return CType(Me("UsaFondinoLibro"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UsaFondinoLibro") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property UtilizzaFondinoBiblioteca() As Boolean
            Get
                Return CType(Me("UtilizzaFondinoBiblioteca"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UtilizzaFondinoBiblioteca") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property UtilizzaSintesiVocale() As Boolean
            Get
                Return CType(Me("UtilizzaSintesiVocale"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UtilizzaSintesiVocale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("4")> _
        Public Property VelocitaScansione() As Integer
            Get
                Return CType(Me("VelocitaScansione"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VelocitaScansione") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property VelocitaVoce() As Integer
            Get
                Return CType(Me("VelocitaVoce"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VelocitaVoce") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property VideoDimensioneOriginale() As Boolean
            Get
                Return CType(Me("VideoDimensioneOriginale"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("VideoDimensioneOriginale") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property VideoFullScreen() As Boolean
            Get
                Return CType(Me("VideoFullScreen"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("VideoFullScreen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property VideoMuto() As Boolean
            Get
                Return CType(Me("VideoMuto"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("VideoMuto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property VisualizzaLibreriaBiblioteca() As Boolean
            Get
                Return CType(Me("VisualizzaLibreriaBiblioteca"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("VisualizzaLibreriaBiblioteca") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property VolumeAudioVideo() As Integer
            Get
                Return CType(Me("VolumeAudioVideo"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VolumeAudioVideo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property VolumeVoce() As Integer
            Get
                Return CType(Me("VolumeVoce"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VolumeVoce") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.CreaLibro.My.MySettings
            Get
                Return Global.CreaLibro.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
