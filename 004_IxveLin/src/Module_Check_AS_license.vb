''' <summary>
''' Obtains a license for the joint-design command through a native license-manager library and
''' reports whether it was granted. Check_AS_license registers a feature, ties a command name to
''' that feature, registers the application, then asks for a license by the command name. Only the
''' Boolean from that last call becomes the result. The four Declare entries are the only link to
''' the native code, and their string arguments are marshalled by the Declare defaults.
''' </summary>
Module Module_Check_AS_license

    ''' <summary>
    ''' The thirteen parameters are positional, so callers must keep this order.
    ''' pCheckOutEverySeconds is ByRef, so the library can overwrite the caller's interval variable.
    ''' </summary>
    Private Declare Function registerFeatureDemoEnable Lib "DSCLicenseManager8x86" (ByVal pFeatureName As String,
                                                                                    ByVal pFeatureVersion As String,
                                                                                    ByRef pCheckOutEverySeconds As Integer,
                                                                                    ByVal pDemoFileName As String,
                                                                                    ByVal pDialogTitle As String,
                                                                                    ByVal pStartDemoText As String,
                                                                                    ByVal pDuringDemoText As String,
                                                                                    ByVal pExpiredDemoText As String,
                                                                                    ByVal pProductName As String,
                                                                                    ByVal pCopyrightText As String,
                                                                                    ByVal pExpireDateFormat As String,
                                                                                    ByVal pBitmapID As String,
                                                                                    ByVal pDllName As String) As Boolean

    Private Declare Function addCommand Lib "DSCLicenseManager8x86" (ByVal pAppName As String,
                                                                     ByVal pCommandName As String,
                                                                     ByVal pFeatureName As String) As Boolean

    Private Declare Function registerApplication Lib "DSCLicenseManager8x86" (ByVal pAppName As String) As Boolean

    ''' <summary>
    ''' The version pair is passed ByRef, so after the call the caller's variables may hold values
    ''' set by the library.
    ''' </summary>
    Private Declare Function acquireLicense Lib "DSCLicenseManager8x86" (ByVal pCommandName As String,
                                                                         ByRef iMajorVersion As Short,
                                                                         ByRef iMinorVersion As Short) As Boolean

    ''' <summary>
    ''' Returns True only when acquireLicense succeeds. The outcomes of the earlier registration
    ''' calls do not by themselves change the result.
    ''' </summary>
    Public Function Check_AS_license() As Boolean
        Dim is_OK As Boolean
        '	Application name
        Dim APP_NAME As String = "Melody"

        'feature & command names
        Dim FEATURENAME As String = "JOINT_DESIGN_CM66"
        ' This name links addCommand and acquireLicense: the license is requested by the command
        ' name, not by the feature name.
        Dim COMMANDNAME As String = "MelodyJointDesign"

        'application major version
        Dim APP_MAJOR_VERSION As Integer = CInt("8100")

        'application major version which must be provided to acquireLicense function
        Dim MY_APP_MAJOR_VERSION As Short = 8100

        'application minor version which must be provided to acquireLicense function
        Dim MY_APP_MINOR_VERSION As Short = 0


        'number of seconds that define checkout interval
        Dim CHECKOUT_INTERVAL As Integer = 30

        'feature version which must be provided to addCommand function
        Dim featureVersion As String = APP_MAJOR_VERSION


        ' Each of these optional texts is a single null character, so the native side reads a
        ' string that ends at once rather than receiving Nothing.
        Dim demoFile As String = vbNullChar
        Dim dialogTitle As String = vbNullChar
        Dim startDemoText As String = vbNullChar
        Dim duringDemoText As String = vbNullChar
        Dim expiredDemoText As String = vbNullChar
        Dim copyrightText As String = vbNullChar
        Dim expireDateFormat As String = vbNullChar
        Dim bitmapID As String = vbNullChar
        Dim dllName As String = vbNullChar
        Dim returnCode As Boolean

        ' featureVersion comes from turning the Integer 8100 back into text, which gives "8100".
        returnCode = registerFeatureDemoEnable(FEATURENAME, featureVersion,
                                                CHECKOUT_INTERVAL, demoFile,
                                                dialogTitle, startDemoText, duringDemoText, expiredDemoText,
                                                APP_NAME, copyrightText, expireDateFormat, bitmapID, dllName)

        ' The Boolean results of this call and of registerApplication are discarded.
        addCommand(APP_NAME, COMMANDNAME, FEATURENAME)

        '	Register the application
        registerApplication(APP_NAME)

        ' The major version 8100 and minor version 0 are passed by reference, and is_OK is
        ' returned unchanged.
        is_OK = acquireLicense(COMMANDNAME, MY_APP_MAJOR_VERSION, MY_APP_MINOR_VERSION)
        Return is_OK
    End Function


End Module
