''' <summary>
''' Checks that each SDK enum keeps fixed member names and numbers. Each test hands a list of
''' expected names, and sometimes explicit values, to AssertMembers, which compares them with what
''' reflection reports for the enum.
''' </summary>
Public Class ArtCamSdkTests
    ' Names come in value order, each after the prefix; values count 0, 1, 2, ... unless given.
    Private Shared Sub AssertMembers(type As Type, prefix As String, names As String, ParamArray values As Integer())
        Dim expected = names.Split(" "c).Select(Function(name) prefix & name).ToArray()
        ' With no values given, they default to consecutive numbers from zero; four names expect
        ' 0, 1, 2, 3.
        If values.Length = 0 Then values = Enumerable.Range(0, expected.Length).ToArray()
        ' Enum.GetNames returns names sorted by value, so the list must follow value order.
        Assert.Equal(expected, [Enum].GetNames(type))
        ' Casting the boxed values to Integer requires each enum to use Integer as its underlying
        ' type.
        Assert.Equal(values, [Enum].GetValues(type).Cast(Of Integer)())
    End Sub

    <Fact>
    Public Sub ErrorCodesRunFromSuccessAtZeroToCaptureLostAtThirteen()
        AssertMembers(GetType(ARTCAMSDK_ERROR), "ARTCAMSDK_", "NOERROR NOT_INITIALIZE DISABLEDDEVICE CREATETHREAD CREATEWINDOW" &
            " OUTOFMEMORY CAMERASET CAMERASIZE CAPTURE PARAM DIRECTSHOW UNSUPPORTED UNKNOWN CAPTURELOST")
    End Sub

    <Fact>
    Public Sub WindowMessagesCountUpFromH8001()
        AssertMembers(GetType(DLL_MESSAGE), "WM_", "GRAPHNOTIFY GRAPHPAINT ERROR", &H8001, &H8002, &H8003)
    End Sub

    <Fact>
    Public Sub CaptureSettingsKeepTheirNumbers()
        AssertMembers(GetType(ARTCAM_FILTERTYPE), "ARTCAM_FILTERTYPE_", "RESERVE BRIGHTNESS CONTRAST HUE SATURATION SHARPNESS" &
            " BAYER_GAIN_RGB BAYER_GAIN_R BAYER_GAIN_G BAYER_GAIN_B BAYER_GAIN_AUTO GAMMA BAYERMODE GLOBAL_GAIN" &
            " COLOR_GAIN_R COLOR_GAIN_G1 COLOR_GAIN_G2 COLOR_GAIN_B EXPOSURETIME")
        ' The suffixes are not the values: SUBSAMPLE_8 must equal 3.
        AssertMembers(GetType(SUBSAMPLE), "SUBSAMPLE_", "1 2 4 8")
        ' An empty prefix is used because these members share no common prefix.
        AssertMembers(GetType(SAMPLING_RATE), "", "WIDE_HISPEED WIDE_LOWSPEED NORMAL_HISPEED NORMAL_LOWSPEED")
        AssertMembers(GetType(VIDEOFORMAT), "VIDEOFORMAT_", "NTSC PAL PALM SECAM")
        AssertMembers(GetType(AI_TYPE), "AI_", "NONE EXPOSURE GAIN")
    End Sub

    <Fact>
    Public Sub FileTypesFollowDeclarationOrder()
        AssertMembers(GetType(FILETYPE), "FILETYPE_", "BITMAP RAW JPEG_HIGH JPEG_NOMAL JPEG_LOW PNG TIFF")
    End Sub
End Class
