/*
 * Checks that the SDK's enums keep their names and numeric values, and that GP_INFO reads five
 * ints in order. Each enum test passes a space-separated list of names to AssertMembers, which
 * adds the prefix and, when no values are given, numbers them 0, 1, 2 and so on. The GP_INFO test
 * writes known ints to unmanaged memory and reads them back as the struct.
 */
using System;
using System.Linq;
using System.Runtime.InteropServices;
using Xunit;

namespace ArtCamSdk.Tests
{
	public class ArtCamSdkTests
	{
		// Names come in value order, each after the prefix; values count 0, 1, 2, ... unless given.
		static void AssertMembers(Type type, string prefix, string names, params int[] values)
		{
			// Splitting on a single space means a double space would give an empty name, which
			// becomes just the prefix and fails the comparison.
			string[] expected = names.Split(' ').Select(name => prefix + name).ToArray();
			if (values.Length == 0)
				values = Enumerable.Range(0, expected.Length).ToArray();
			// Enum.GetNames returns names sorted by value, so this also checks that the names come
			// in value order.
			Assert.Equal(expected, Enum.GetNames(type));
			// Cast<int> unboxes each value, so an enum whose underlying type is not int would
			// throw here.
			Assert.Equal(values, Enum.GetValues(type).Cast<int>());
		}

		[Fact]
		public void ErrorCodesRunFromSuccessAtZeroThroughSixteen()
		{
			AssertMembers(typeof(ARTCAMSDK_ERROR), "ARTCAMSDK_", "NOERROR NOT_INITIALIZE DISABLEDDEVICE CREATETHREAD CREATEWINDOW"
				+ " OUTOFMEMORY CAMERASET CAMERASIZE CAPTURE PARAM DIRECTSHOW UNSUPPORTED UNKNOWN CAPTURELOST FILENOTFOUND FPGASET TRANSIMAGEFAILED");
		}

		[Fact]
		public void WindowMessagesSitAboveWmApp()
		{
			AssertMembers(typeof(DLL_MESSAGE), "WM_", "GRAPHNOTIFY GRAPHPAINT ERROR", 0x8001, 0x8002, 0x8003);
		}

		[Fact]
		public void CaptureSettingsKeepTheirNumbers()
		{
			AssertMembers(typeof(ARTCAM_FILTERTYPE), "ARTCAM_FILTERTYPE_", "RESERVE BRIGHTNESS CONTRAST HUE SATURATION SHARPNESS"
				+ " BAYER_GAIN_RGB BAYER_GAIN_R BAYER_GAIN_G BAYER_GAIN_B BAYER_GAIN_AUTO GAMMA BAYERMODE GLOBAL_GAIN"
				+ " COLOR_GAIN_R COLOR_GAIN_G1 COLOR_GAIN_G2 COLOR_GAIN_B EXPOSURETIME GRAY_MODE GRAY_GAIN_R GRAY_GAIN_G1"
				+ " GRAY_GAIN_G2 GRAY_GAIN_B GRAY_OFFSET_R GRAY_OFFSET_G1 GRAY_OFFSET_G2 GRAY_OFFSET_B");
			// The binning values jump to 16 and 17, so they must be given; the defaults would be 4
			// and 5.
			AssertMembers(typeof(SUBSAMPLE), "", "SUBSAMPLE_1 SUBSAMPLE_2 SUBSAMPLE_4 SUBSAMPLE_8 BINNING_2 BINNING_4", 0, 1, 2, 3, 16, 17);
			AssertMembers(typeof(SAMPLING_RATE), "", "WIDE_HISPEED WIDE_LOWSPEED NORMAL_HISPEED NORMAL_LOWSPEED");
			AssertMembers(typeof(GRAY_TYPE), "GRAY_", "NONE BAYERCONVERT GRAYSCALE");
			AssertMembers(typeof(AI_TYPE), "AI_", "NONE EXPOSURE GAIN BOTH");
		}

		[Fact]
		public void FileTypesFollowDeclarationOrder()
		{
			AssertMembers(typeof(FILETYPE), "FILETYPE_", "BITMAP RAW JPEG_HIGH JPEG_NOMAL JPEG_LOW PNG TIFF");
		}

		[Fact]
		public void GpInfoReadsFiveIntsInTheOrderTheDllWritesThem()
		{
			IntPtr memory = Marshal.AllocHGlobal(20);
			try
			{
				// Five 4-byte ints fill exactly the 20 bytes allocated above.
				Marshal.Copy(new[] { 20, 640, 480, 24, 30 }, 0, memory, 5);
				GP_INFO info = (GP_INFO)Marshal.PtrToStructure(memory, typeof(GP_INFO));
				Assert.Equal(new[] { 20, 640, 480, 24, 30 }, new[] { info.lSize, info.lWidth, info.lHeight, info.lBpp, info.lFps });
				// 20 bytes is five 4-byte ints, so the struct has no padding or extra fields.
				Assert.Equal(20, Marshal.SizeOf(typeof(GP_INFO)));
			}
			finally
			{
				// Runs even when an assertion throws, so the block is always freed.
				Marshal.FreeHGlobal(memory);
			}
		}
	}
}
