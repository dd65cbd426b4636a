namespace NSpeechKitX64Lib {
    /// <summary>
    /// Audio and text formats passed to the native side as integers. CAFDefault is -1 and lets the
    /// toolkit choose. The PCM entries from 4 to 39 step through sample rate, then bit depth, then
    /// channels, four per rate, so value = 4 + 4*rateIndex + 2*(16-bit) + stereo. For example,
    /// 22kHz 16-bit stereo has rate index 4 and gives 4+16+2+1 = 23.
    /// </summary>
    public enum ChantAudioFormat {
        CAFDefault = -1,
        CAFNoAssignedFormat = 0,
        CAFText = 1,
        CAFNonStandardFormat = 2,
        CAFExtendedAudioFormat = 3,
        CAF8kHz8BitMono = 4,
        CAF8kHz8BitStereo = 5,
        CAF8kHz16BitMono = 6,
        CAF8kHz16BitStereo = 7,
        CAF11kHz8BitMono = 8,
        CAF11kHz8BitStereo = 9,
        CAF11kHz16BitMono = 10,
        CAF11kHz16BitStereo = 11,
        CAF12kHz8BitMono = 12,
        CAF12kHz8BitStereo = 13,
        CAF12kHz16BitMono = 14,
        CAF12kHz16BitStereo = 15,
        CAF16kHz8BitMono = 16,
        CAF16kHz8BitStereo = 17,
        CAF16kHz16BitMono = 18,
        CAF16kHz16BitStereo = 19,
        CAF22kHz8BitMono = 20,
        CAF22kHz8BitStereo = 21,
        CAF22kHz16BitMono = 22,
        CAF22kHz16BitStereo = 23,
        CAF24kHz8BitMono = 24,
        CAF24kHz8BitStereo = 25,
        CAF24kHz16BitMono = 26,
        CAF24kHz16BitStereo = 27,
        CAF32kHz8BitMono = 28,
        CAF32kHz8BitStereo = 29,
        CAF32kHz16BitMono = 30,
        CAF32kHz16BitStereo = 31,
        CAF44kHz8BitMono = 32,
        CAF44kHz8BitStereo = 33,
        CAF44kHz16BitMono = 34,
        CAF44kHz16BitStereo = 35,
        CAF48kHz8BitMono = 36,
        CAF48kHz8BitStereo = 37,
        CAF48kHz16BitMono = 38,
        CAF48kHz16BitStereo = 39,
        /// <summary>
        /// Codec and text encodings continue from 40 without gaps. Decimal and hex literals are
        /// mixed, but the sequence stays unbroken: 0x31 is 49 and 50 follows.
        /// </summary>
        CAFTrueSpeech8kHz1BitMono = 40,
        CAFCCITTALaw8kHzMono = 41,
        CAFCCITTALaw8kHzStereo = 42,
        CAFCCITTALaw11kHzMono = 43,
        CAFCCITTALaw11kHzStereo = 44,
        CAFCCITTALaw22kHzMono = 45,
        CAFCCITTALaw22kHzStereo = 46,
        CAFCCITTALaw44kHzMono = 47,
        CAFCCITTALaw44kHzStereo = 48,
        CAFCCITTuLaw8kHzMono = 0x31,
        CAFCCITTuLaw8kHzStereo = 50,
        CAFCCITTuLaw11kHzMono = 0x33,
        CAFCCITTuLaw11kHzStereo = 0x34,
        CAFCCITTuLaw22kHzMono = 0x35,
        CAFCCITTuLaw22kHzStereo = 0x36,
        CAFCCITTuLaw44kHzMono = 0x37,
        CAFCCITTuLaw44kHzStereo = 0x38,
        CAFADPCM8kHzMono = 0x39,
        CAFADPCM8kHzStereo = 0x3a,
        CAFADPCM11kHzMono = 0x3b,
        CAFADPCM11kHzStereo = 60,
        CAFADPCM22kHzMono = 0x3d,
        CAFADPCM22kHzStereo = 0x3e,
        CAFADPCM44kHzMono = 0x3f,
        CAFADPCM44kHzStereo = 0x40,
        CAFGSM6108kHzMono = 0x41,
        CAFGSM61011kHzMono = 0x42,
        CAFGSM61022kHzMono = 0x43,
        CAFGSM61044kHzMono = 0x44,
        CAFUTF8 = 0x45,
        CAFASCII = 70,
        CAFUTF16 = 0x47,
        CAFISO8859_1 = 0x48,
        CAFISO8859_15 = 0x49,
        CAFUCS4 = 0x4a,
        CAFMP3 = 0x4b,
        CAFOGG = 0x4c,
        /// <summary>
        /// Count marker equal to one past the last real format (CAFOGG is 76, this is 77). Any new
        /// format must go before it and raise it by one.
        /// </summary>
        CAFNUMFORMATS = 0x4d
    }

    /// <summary>
    /// Event codes delivered through the toolkit callbacks. They run without gaps from 0 (CCNone)
    /// to 60 and are grouped by prefix (CCS, CCD, CCTTS, CCSR, CCGM, CCAPI). Values are fixed
    /// numbers shared with the native side, so new codes belong at the end.
    /// </summary>
    public enum ChantCallback {
        CCNone = 0,
        CCSDataAvailable = 1,
        CCSOverflow = 2,
        CCSAudioStart = 3,
        CCSAudioStop = 4,
        CCSAudioFileBegin = 5,
        CCSAudioFileEnd = 6,
        CCSAudioFilePosn = 7,
        CCSAudioFileQueueEmpty = 8,
        CCDAudioBookMark = 9,
        CCDAudioFreeSpace = 10,
        CCDAudioStart = 0xb,
        CCDAudioStop = 12,
        CCDAudioFileBegin = 13,
        CCDAudioFileEnd = 14,
        CCDAudioFilePosn = 15,
        CCDAudioFileQueueEmpty = 0x10,
        CCTTSAudioLevel = 0x11,
        CCTTSBookMark = 0x12,
        CCTTSDone = 0x13,
        CCTTSNumberPropertyChanged = 20,
        CCTTSPhoneme = 0x15,
        CCTTSProgress = 0x16,
        CCTTSSentenceBoundary = 0x17,
        CCTTSStarted = 0x18,
        CCTTSStringPropertyChanged = 0x19,
        CCTTSViseme = 0x1a,
        CCTTSVisual = 0x1b,
        CCTTSVoiceChange = 0x1c,
        CCTTSWordPosition = 0x1d,
        CCSRAudioLevel = 30,
        CCSRBookMark = 0x1f,
        CCSRFalseRecognition = 0x20,
        CCSRHasCommand = 0x21,
        CCSRHasCommandHypothesis = 0x22,
        CCSRHasPhrase = 0x23,
        CCSRHasPhraseHypothesis = 0x24,
        CCSRHasRecognitionOther = 0x25,
        CCSRHasText = 0x26,
        CCSRHasTextHypothesis = 0x27,
        CCSRInterference = 40,
        CCSRNumberPropertyChanged = 0x29,
        CCSRPaused = 0x2a,
        CCSRProgress = 0x2b,
        CCSRPhraseStart = 0x2c,
        CCSRReEvaluate = 0x2d,
        CCSRSound = 0x2e,
        CCSRStringPropertyChanged = 0x2f,
        CCSRTraining = 0x30,
        CCSRUnArchive = 0x31,
        CCSRUtteranceBegin = 50,
        CCSRUtteranceEnd = 0x33,
        CCDDeviceArrival = 0x34,
        CCDDeviceRemoved = 0x35,
        CCSDeviceArrival = 0x36,
        CCSDeviceRemoved = 0x37,
        CCGMError = 0x38,
        CCGMDone = 0x39,
        CCGMWarning = 0x3a,
        CCAPIError = 0x3b,
        CCAPIErrorAll = 60
    }

    /// <summary>
    /// Dialog ids start at 1 with no gaps up to 0x2b. Zero names no dialog, so default(ChantDialog)
    /// is not a valid choice.
    /// </summary>
    public enum ChantDialog {
        CDAbout = 1,
        CDAccuracyCenter = 2,
        CDAccuracyAssistant = 3,
        CDAddRemoveWord = 4,
        CDAddWordFromList = 5,
        CDAddWordsFromDocs = 6,
        CDAudioProperties = 7,
        CDAudioVolume = 8,
        CDCommandBrowser = 9,
        CDDictationMacroEditor = 10,
        CDDictationShortcuts = 11,
        CDEditCommandWizard = 12,
        CDEngineProperties = 13,
        CDHelpTopics = 14,
        CDImportDVC = 15,
        CDMicTraining = 0x10,
        CDMobileTraining = 0x11,
        CDNewCommandWizard = 0x12,
        CDNewVocabulary = 0x13,
        CDOpenVocabulary = 20,
        CDRecognitionHistory = 0x15,
        CDRecoProfileProperties = 0x16,
        CDRemoveDVC = 0x17,
        CDSelectAlternate = 0x18,
        CDSelectEngine = 0x19,
        CDSpeakerNew = 0x1a,
        CDSpeakerOpen = 0x1b,
        CDSpeakerSave = 0x1c,
        CDTrainPhrases = 0x1d,
        CDTranscribe = 30,
        CDTranslate = 0x1f,
        CDUserBackup = 0x20,
        CDUserMigration = 0x21,
        CDUserRestore = 0x22,
        CDUserTraining = 0x23,
        CDUserWizard = 0x24,
        CDVocabularyEditor = 0x25,
        CDVocabularyBuilder = 0x26,
        CDVocabularyManager = 0x27,
        CDVocabularyTopicInstaller = 40,
        CDWhatCanISay = 0x29,
        CDWhereCanIGo = 0x2a,
        CDSelectPhonemes = 0x2b
    }

    /// <summary>
    /// Ids for the option lists, named after each list's type. They start at 1, and the order must
    /// stay fixed because the numbers are passed as they are.
    /// </summary>
    public enum ChantEnumeration {
        CENChantAudioFormat = 1,
        CENChantCallback = 2,
        CENChantDialog = 3,
        CENChantEngineAPI = 4,
        CENChantEngineInterference = 5,
        CENChantEngineTraining = 6,
        CENChantGrammarElement = 7,
        CENChantNumberProperty = 8,
        CENChantPlaybackObject = 9,
        CENChantPlaybackResult = 10,
        CENChantPlaybackStyle = 11,
        CENChantRecordingObject = 12,
        CENChantRecordingResult = 13,
        CENChantRecordingStyle = 14,
        CENChantResourceFunction = 15,
        CENChantResourceNumberProperty = 0x10,
        CENChantResourceStringProperty = 0x11,
        CENChantSpeechResource = 0x12,
        CENChantStringProperty = 0x13,
        CENChantAudioReason = 20,
        CENChantBookmarkOption = 0x15,
        CENChantOSVersion = 0x16,
        CENChantPartOfSpeech = 0x17,
        CENChantSPVFeature = 0x18,
        CENChantSRFeature = 0x19,
        CENChantSRGram = 0x1a,
        CENChantSRInterface = 0x1b,
        CENChantSRSequencing = 0x1c,
        CENChantTTSAge = 0x1d,
        CENChantTTSFeature = 30,
        CENChantTTSGender = 0x1f,
        CENChantTTSHint = 0x20,
        CENChantTTSInterface = 0x21,
        CENChantVisemeType = 0x22,
        CENChantWordPronounceable = 0x23,
        CENChantCompileObject = 0x24,
        CENChantCompileOption = 0x25,
        CENChantCompileResult = 0x26,
        CENChantGrammarSyntax = 0x27,
        CENChantVoiceMarkupLanguage = 40,
        CENChantVoiceMarkupTag = 0x29,
        CENChantAcousticEnvironment = 0x2a,
        CENChantTrainingProperty = 0x2b
    }

    /// <summary>
    /// Numeric property ids running without gaps from 1 to 0x2c. CNPAudioFormat takes a
    /// ChantAudioFormat value.
    /// </summary>
    public enum ChantNumberProperty {
        CNPAdaptationOn = 1,
        CNPAlertBoundary = 2,
        CNPAudioFormat = 3,
        CNPAudioSetupComplete = 4,
        CNPAutoGainEnable = 5,
        CNPAwakeState = 6,
        CNPComplexResponseSpeed = 7,
        CNPDeviceID = 8,
        CNPEcho = 9,
        CNPEnabled = 10,
        CNPEnergyFloor = 11,
        CNPEngineAPI = 12,
        CNPEngineRunning = 13,
        CNPEngineUI = 14,
        CNPHighConfidenceThreshold = 15,
        CNPLanguageID = 0x10,
        CNPLineID = 0x11,
        CNPLowConfidenceThreshold = 0x12,
        CNPMaxAlternates = 0x13,
        CNPNormalConfidenceThreshold = 20,
        CNPPitch = 0x15,
        CNPPriority = 0x16,
        CNPRealTime = 0x17,
        CNPResourceUsage = 0x18,
        CNPResponseSpeed = 0x19,
        CNPRetainAudio = 0x1a,
        CNPSpeakerCalibrated = 0x1b,
        CNPSpeakerModified = 0x1c,
        CNPSpeakerTrained = 0x1d,
        CNPSpeed = 30,
        CNPSpeedNorm = 0x1f,
        CNPThreshold = 0x20,
        CNPTimeOutComplete = 0x21,
        CNPTimeOutIncomplete = 0x22,
        CNPVolume = 0x23,
        CNPVolumeNorm = 0x24,
        CNPAudioChannels = 0x25,
        CNPAudioPan = 0x26,
        CNPPorts = 0x27,
        CNPSilence = 40,
        CNPMaxLexicons = 0x29,
        CNPNativeAPI = 0x2a,
        CNPEnergyLevel = 0x2b,
        CNPEventType = 0x2c
    }

    /// <summary>
    /// Numbering starts at 1, so default(ChantPlaybackObject) is 0 and names no member.
    /// </summary>
    public enum ChantPlaybackObject {
        CPOBuffer = 1,
        CPOFile = 2,
        CPOText = 3,
        CPOStream = 4,
        CPOURL = 5
    }

    public enum ChantPlaybackResult {
        CPRBuffer = 1,
        CPRFile = 2,
        CPRFileNew = 3,
        CPRMultiMedia = 4,
        CPRStream = 5,
        CPRBufferNew = 6,
        CPRStreamNew = 7,
        CPRFileNative = 8
    }

    /// <summary>
    /// Bit flags meant to be combined with |. For example, CPSSynchronous | CPSIsSSML = 0x801.
    /// CPSAsynchronous is 0, so testing for it with &amp; never succeeds; asynchronous simply means
    /// the CPSSynchronous bit is clear.
    /// </summary>
    public enum ChantPlaybackStyle {
        CPSAsynchronous = 0,
        CPSSynchronous = 1,
        CPSInterrupt = 2,
        CPSInterject = 4,
        CPSNoInterrupt = 8,
        CPSIsXML = 0x10,
        CPSIsNotXML = 0x20,
        CPSPersistXML = 0x40,
        CPSNLPSpeakPunc = 0x80,
        CPSAllowRepeat = 0x100,
        CPSSpellOut = 0x200,
        CPSSpeakPhonemes = 0x400,
        CPSIsSSML = 0x800,
        CPSIsHTML = 0x1000,
        CPSLineOut = 0x2000,
        CPSLoop = 0x4000,
        CPSNoBlocking = 0x8000,
        CPSWordOut = 0x10000
    }

    public enum ChantRecordingObject {
        CROBuffer = 1,
        CROFile = 2,
        CROMultiMedia = 3,
        CROStream = 4,
        CROText = 5
    }

    /// <summary>
    /// Numbering starts at 1. The Utterance variants sit at 7, 8 and 10, mixed in with the New
    /// variants rather than grouped.
    /// </summary>
    public enum ChantRecordingResult {
        CRRBuffer = 1,
        CRRFile = 2,
        CRRFileNew = 3,
        CRRText = 4,
        CRRStream = 5,
        CRRBufferNew = 6,
        CRRBufferUtterance = 7,
        CRRFileUtterance = 8,
        CRRStreamNew = 9,
        CRRStreamUtterance = 10
    }

    /// <summary>
    /// Implicit values 0, 1 and 2, and not flags. CRSAsynchronous is the default. Reordering the
    /// members changes the numbers sent to the native side.
    /// </summary>
    public enum ChantRecordingStyle {
        CRSAsynchronous,
        CRSSynchronous,
        CRSSpeakRecognizedResults
    }

    /// <summary>
    /// Implicit values from 0 to 21. CRFNone is 0 and is the default. Inserting a member shifts
    /// every later value.
    /// </summary>
    public enum ChantResourceFunction {
        CRFNone,
        CRFAppendText,
        CRFClickButton,
        CRFClickLink,
        CRFDropdownMenu,
        CRFKeyInput,
        CRFKeyInputAlt,
        CRFKeyInputCtrl,
        CRFKeyInputShift,
        CRFMouseLeftClick,
        CRFMouseMiddleClick,
        CRFMouseRightClick,
        CRFPlayAudioFile,
        CRFPopupMenu,
        CRFScrollH,
        CRFScrollV,
        CRFSelectComboBoxItem,
        CRFSelectListBoxItem,
        CRFSelectMenuItem,
        CRFSelectSystemMenuItem,
        CRFSetFocus,
        CRFSynthesizeText
    }

    /// <summary>
    /// Resource lists counted and removed by kind. CSRTTSEvent is the queue of text-to-speech events.
    /// </summary>
    public enum ChantSpeechResource {
        CSRTTSEvent = 1
    }

    /// <summary>
    /// Text property ids. CSPEngine names the engine; the two keys are licence fields.
    /// </summary>
    public enum ChantStringProperty {
        CSPApplicationAccessKey = 1,
        CSPEngine = 2,
        CSPUserAccessKey = 3
    }
}
