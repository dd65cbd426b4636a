/*
 * Fixed integer codes for the speech kit library: audio formats, callback ids, dialog ids,
 * property ids, the objects, results and styles of playback and recording, resource functions and
 * text properties. Most enums give each value explicitly, so the numbers stay the same if entries
 * are reordered. ChantRecordingStyle and ChantResourceFunction number implicitly from 0, so
 * inserting an entry shifts every later value. ChantPlaybackStyle alone uses powers of two above
 * 1, so its values can be ORed. The playback and recording enums share names, but their numbers do
 * not line up.
 */
namespace NSpeechKitX64Lib {
    /// <summary>
    /// From 4 to 39 the uncompressed formats follow a fixed grid of nine rates in rising order,
    /// with four entries each: 8-bit mono, 8-bit stereo, 16-bit mono, 16-bit stereo. So value = 4 +
    /// 4 × rate index + 2 for 16-bit + 1 for stereo. For 22kHz (index 4), 16-bit stereo: 4 + 16 + 2
    /// + 1 = 23, which is CAF22kHz16BitStereo.
    /// </summary>
    public enum ChantAudioFormat {
        /// <summary>
        /// The only negative value, so it lies below the 0 to 76 span that CAFNUMFORMATS bounds.
        /// </summary>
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
        /// Codec and text encodings continue from 40 without gaps.
        /// </summary>
        CAFTrueSpeech8kHz1BitMono = 40,
        /// <summary>
        /// The CCITTALaw and CCITTuLaw blocks each hold eight entries: four rates (8, 11, 22, 44
        /// kHz) as mono and stereo pairs. So value = block start + 2 × rate index + 1 for stereo;
        /// CCITTuLaw 22kHz stereo is 49 + 4 + 1 = 54. The ADPCM block repeats this layout from 57.
        /// </summary>
        CAFCCITTALaw8kHzMono = 41,
        CAFCCITTALaw8kHzStereo = 42,
        CAFCCITTALaw11kHzMono = 43,
        CAFCCITTALaw11kHzStereo = 44,
        CAFCCITTALaw22kHzMono = 45,
        CAFCCITTALaw22kHzStereo = 46,
        CAFCCITTALaw44kHzMono = 47,
        CAFCCITTALaw44kHzStereo = 48,
        CAFCCITTuLaw8kHzMono = 49,
        CAFCCITTuLaw8kHzStereo = 50,
        CAFCCITTuLaw11kHzMono = 51,
        CAFCCITTuLaw11kHzStereo = 52,
        CAFCCITTuLaw22kHzMono = 53,
        CAFCCITTuLaw22kHzStereo = 54,
        CAFCCITTuLaw44kHzMono = 55,
        CAFCCITTuLaw44kHzStereo = 56,
        CAFADPCM8kHzMono = 57,
        CAFADPCM8kHzStereo = 58,
        CAFADPCM11kHzMono = 59,
        CAFADPCM11kHzStereo = 60,
        CAFADPCM22kHzMono = 61,
        CAFADPCM22kHzStereo = 62,
        CAFADPCM44kHzMono = 63,
        CAFADPCM44kHzStereo = 64,
        /// <summary>
        /// The GSM610 entries are mono only, so they step by one per rate, from 65 to 68, with no
        /// stereo slots.
        /// </summary>
        CAFGSM6108kHzMono = 65,
        CAFGSM61011kHzMono = 66,
        CAFGSM61022kHzMono = 67,
        CAFGSM61044kHzMono = 68,
        CAFUTF8 = 69,
        CAFASCII = 70,
        CAFUTF16 = 71,
        CAFISO8859_1 = 72,
        CAFISO8859_15 = 73,
        CAFUCS4 = 74,
        CAFMP3 = 75,
        CAFOGG = 76,
        /// <summary>
        /// One more than CAFOGG, the highest other value, so a loop from 0 while below
        /// CAFNUMFORMATS visits CAFNoAssignedFormat through CAFOGG and skips CAFDefault.
        /// </summary>
        CAFNUMFORMATS = 77
    }

    /// <summary>
    /// Ids run from 1 to 60 without gaps, with CCNone as 0, and are grouped by prefix: CCS 1 to 8,
    /// CCD 9 to 16, CCTTS 17 to 29, CCSR 30 to 51, device arrival and removal 52 to 55, CCGM 56 to
    /// 58 and CCAPI 59 to 60.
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
        /// <summary>
        /// The CCD block starts with two ids of its own. It then repeats the six names from
        /// AudioStart to AudioFileQueueEmpty of the CCS block, eight higher: CCSAudioStart 3 pairs
        /// with CCDAudioStart 11.
        /// </summary>
        CCDAudioBookMark = 9,
        CCDAudioFreeSpace = 10,
        CCDAudioStart = 11,
        CCDAudioStop = 12,
        CCDAudioFileBegin = 13,
        CCDAudioFileEnd = 14,
        CCDAudioFilePosn = 15,
        CCDAudioFileQueueEmpty = 16,
        CCTTSAudioLevel = 17,
        CCTTSBookMark = 18,
        CCTTSDone = 19,
        CCTTSNumberPropertyChanged = 20,
        CCTTSPhoneme = 21,
        CCTTSProgress = 22,
        CCTTSSentenceBoundary = 23,
        CCTTSStarted = 24,
        CCTTSStringPropertyChanged = 25,
        CCTTSViseme = 26,
        CCTTSVisual = 27,
        CCTTSVoiceChange = 28,
        CCTTSWordPosition = 29,
        CCSRAudioLevel = 30,
        CCSRBookMark = 31,
        CCSRFalseRecognition = 32,
        CCSRHasCommand = 33,
        CCSRHasCommandHypothesis = 34,
        CCSRHasPhrase = 35,
        CCSRHasPhraseHypothesis = 36,
        CCSRHasRecognitionOther = 37,
        CCSRHasText = 38,
        CCSRHasTextHypothesis = 39,
        CCSRInterference = 40,
        CCSRNumberPropertyChanged = 41,
        CCSRPaused = 42,
        CCSRProgress = 43,
        CCSRPhraseStart = 44,
        CCSRReEvaluate = 45,
        CCSRSound = 46,
        CCSRStringPropertyChanged = 47,
        CCSRTraining = 48,
        CCSRUnArchive = 49,
        CCSRUtteranceBegin = 50,
        CCSRUtteranceEnd = 51,
        /// <summary>
        /// Here the CCD pair (52, 53) comes before the CCS pair (54, 55), the opposite of the order
        /// used in ids 1 to 16.
        /// </summary>
        CCDDeviceArrival = 52,
        CCDDeviceRemoved = 53,
        CCSDeviceArrival = 54,
        CCSDeviceRemoved = 55,
        CCGMError = 56,
        CCGMDone = 57,
        CCGMWarning = 58,
        CCAPIError = 59,
        CCAPIErrorAll = 60
    }

    /// <summary>
    /// Dialog ids start at 1 with no gaps up to 43. Zero names no dialog, so default(ChantDialog)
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
        CDMicTraining = 16,
        CDMobileTraining = 17,
        CDNewCommandWizard = 18,
        CDNewVocabulary = 19,
        CDOpenVocabulary = 20,
        CDRecognitionHistory = 21,
        CDRecoProfileProperties = 22,
        CDRemoveDVC = 23,
        CDSelectAlternate = 24,
        CDSelectEngine = 25,
        CDSpeakerNew = 26,
        CDSpeakerOpen = 27,
        CDSpeakerSave = 28,
        CDTrainPhrases = 29,
        CDTranscribe = 30,
        CDTranslate = 31,
        CDUserBackup = 32,
        CDUserMigration = 33,
        CDUserRestore = 34,
        CDUserTraining = 35,
        CDUserWizard = 36,
        CDVocabularyEditor = 37,
        CDVocabularyBuilder = 38,
        CDVocabularyManager = 39,
        CDVocabularyTopicInstaller = 40,
        CDWhatCanISay = 41,
        CDWhereCanIGo = 42,
        CDSelectPhonemes = 43
    }

    /// <summary>
    /// Ids 1 to 43 without gaps. Each name is CEN followed by the name of an enumeration type,
    /// covering every other enumeration declared in this file. None is 0, so
    /// default(ChantEnumeration) names no entry.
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
        CENChantResourceNumberProperty = 16,
        CENChantResourceStringProperty = 17,
        CENChantSpeechResource = 18,
        CENChantStringProperty = 19,
        CENChantAudioReason = 20,
        CENChantBookmarkOption = 21,
        CENChantOSVersion = 22,
        CENChantPartOfSpeech = 23,
        CENChantSPVFeature = 24,
        CENChantSRFeature = 25,
        CENChantSRGram = 26,
        CENChantSRInterface = 27,
        CENChantSRSequencing = 28,
        CENChantTTSAge = 29,
        CENChantTTSFeature = 30,
        CENChantTTSGender = 31,
        CENChantTTSHint = 32,
        CENChantTTSInterface = 33,
        CENChantVisemeType = 34,
        CENChantWordPronounceable = 35,
        CENChantCompileObject = 36,
        CENChantCompileOption = 37,
        CENChantCompileResult = 38,
        CENChantGrammarSyntax = 39,
        CENChantVoiceMarkupLanguage = 40,
        CENChantVoiceMarkupTag = 41,
        CENChantAcousticEnvironment = 42,
        CENChantTrainingProperty = 43
    }

    /// <summary>
    /// Numeric property ids running without gaps from 1 to 44. CNPAudioFormat takes a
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
        CNPLanguageID = 16,
        CNPLineID = 17,
        CNPLowConfidenceThreshold = 18,
        CNPMaxAlternates = 19,
        CNPNormalConfidenceThreshold = 20,
        CNPPitch = 21,
        CNPPriority = 22,
        CNPRealTime = 23,
        CNPResourceUsage = 24,
        CNPResponseSpeed = 25,
        CNPRetainAudio = 26,
        CNPSpeakerCalibrated = 27,
        CNPSpeakerModified = 28,
        CNPSpeakerTrained = 29,
        CNPSpeed = 30,
        CNPSpeedNorm = 31,
        CNPThreshold = 32,
        CNPTimeOutComplete = 33,
        CNPTimeOutIncomplete = 34,
        CNPVolume = 35,
        CNPVolumeNorm = 36,
        CNPAudioChannels = 37,
        CNPAudioPan = 38,
        CNPPorts = 39,
        CNPSilence = 40,
        CNPMaxLexicons = 41,
        CNPNativeAPI = 42,
        CNPEnergyLevel = 43,
        CNPEventType = 44
    }

    /// <summary>
    /// There is no 0 entry. CPOText is 3 here, while 3 in ChantRecordingObject is CROMultiMedia,
    /// and CROText is 5, which here is CPOURL.
    /// </summary>
    public enum ChantPlaybackObject {
        CPOBuffer = 1,
        CPOFile = 2,
        CPOText = 3,
        CPOStream = 4,
        CPOURL = 5
    }

    /// <summary>
    /// Apart from files, the New variants do not sit beside their base entries: CPRBuffer 1 pairs
    /// with CPRBufferNew 6 and CPRStream 5 with CPRStreamNew 7, while CPRFileNew 3 follows CPRFile
    /// 2.
    /// </summary>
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
    /// Every value above 1 is a distinct power of two, so options combine with bitwise OR:
    /// CPSSynchronous | CPSIsXML | CPSLoop gives 0x1 + 0x10 + 0x4000 = 0x4011. CPSAsynchronous is
    /// 0, so it cannot be tested for with a bit mask. There is no Flags attribute, so ToString on a
    /// combined value returns the number, not the names.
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
    /// Results run 1 to 10 with no 0 entry, and the numbers differ from ChantPlaybackResult: 4 is
    /// CRRText here but CPRMultiMedia there.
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
    /// Implicit values 0, 1 and 2. These are plain choices rather than bits, so unlike
    /// ChantPlaybackStyle they do not combine.
    /// </summary>
    public enum ChantRecordingStyle {
        CRSAsynchronous,
        CRSSynchronous,
        CRSSpeakRecognizedResults
    }

    /// <summary>
    /// Implicit numbering from CRFNone at 0 to CRFSynthesizeText at 21, so
    /// default(ChantResourceFunction) is CRFNone.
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
