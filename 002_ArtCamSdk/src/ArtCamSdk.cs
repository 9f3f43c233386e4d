/*
 * Defines the integer codes and one data layout shared by the ArtCamSdk namespace: enums for
 * sampling rate, subsampling or binning, gray mode, auto adjustment, file type, filter parameter
 * and error result, plus three window message numbers. None of the types has behaviour of its own;
 * each enum member stands for a fixed integer.
 */
using System.Windows.Forms;

namespace ArtCamSdk
{
	/// <summary>
	/// Members without explicit values count up from zero, so WIDE_HISPEED is 0 and NORMAL_LOWSPEED
	/// is 3.
	/// </summary>
	public enum SAMPLING_RATE
	{
		WIDE_HISPEED,
		WIDE_LOWSPEED,
		NORMAL_HISPEED,
		NORMAL_LOWSPEED
	};
	public enum SUBSAMPLE
	{
		SUBSAMPLE_1,
		SUBSAMPLE_2,
		SUBSAMPLE_4,
		SUBSAMPLE_8,
		/// <summary>
		/// The binning values jump to 16 and 17, so they stay apart from the subsample values 0 to
		/// 3.
		/// </summary>
		BINNING_2 = 16,
		BINNING_4 = 17
	};
	public enum GRAY_TYPE
	{
		GRAY_NONE,
		GRAY_BAYERCONVERT,
		GRAY_GRAYSCALE
	};
	public enum AI_TYPE
	{
		AI_NONE,
		AI_EXPOSURE,
		AI_GAIN,
		AI_BOTH
	};
	public enum FILETYPE
	{
		FILETYPE_BITMAP,
		FILETYPE_RAW,
		FILETYPE_JPEG_HIGH,
		FILETYPE_JPEG_NOMAL,
		FILETYPE_JPEG_LOW,
		FILETYPE_PNG,
		FILETYPE_TIFF
	};

	public enum ARTCAM_FILTERTYPE
	{
		ARTCAM_FILTERTYPE_RESERVE	= 0,
		ARTCAM_FILTERTYPE_BRIGHTNESS	= 1,
		ARTCAM_FILTERTYPE_CONTRAST	= 2,
		ARTCAM_FILTERTYPE_HUE		= 3,
		ARTCAM_FILTERTYPE_SATURATION	= 4,
		ARTCAM_FILTERTYPE_SHARPNESS	= 5,
		ARTCAM_FILTERTYPE_BAYER_GAIN_RGB= 6,
		ARTCAM_FILTERTYPE_BAYER_GAIN_R  = 7,
		ARTCAM_FILTERTYPE_BAYER_GAIN_G  = 8,
		ARTCAM_FILTERTYPE_BAYER_GAIN_B  = 9,
		ARTCAM_FILTERTYPE_BAYER_GAIN_AUTO = 10,
		ARTCAM_FILTERTYPE_GAMMA		= 11,
		ARTCAM_FILTERTYPE_BAYERMODE	= 12,
		ARTCAM_FILTERTYPE_GLOBAL_GAIN   = 13,
		ARTCAM_FILTERTYPE_COLOR_GAIN_R  = 14,
		ARTCAM_FILTERTYPE_COLOR_GAIN_G1  = 15,
		ARTCAM_FILTERTYPE_COLOR_GAIN_G2  = 16,
		ARTCAM_FILTERTYPE_COLOR_GAIN_B  = 17,
		ARTCAM_FILTERTYPE_EXPOSURETIME	= 18,
		ARTCAM_FILTERTYPE_GRAY_MODE	= 19,
		ARTCAM_FILTERTYPE_GRAY_GAIN_R = 20,
		ARTCAM_FILTERTYPE_GRAY_GAIN_G1 = 21,
		ARTCAM_FILTERTYPE_GRAY_GAIN_G2 = 22,
		ARTCAM_FILTERTYPE_GRAY_GAIN_B = 23,
		ARTCAM_FILTERTYPE_GRAY_OFFSET_R = 24,
		ARTCAM_FILTERTYPE_GRAY_OFFSET_G1 = 25,
		ARTCAM_FILTERTYPE_GRAY_OFFSET_G2 = 26,
		ARTCAM_FILTERTYPE_GRAY_OFFSET_B = 27
	};

	public enum DLL_MESSAGE
	{
		/// <summary>
		/// 0x8000 is the Win32 WM_APP base for private messages, so these are 0x8001 to 0x8003.
		/// </summary>
		WM_GRAPHNOTIFY = (0x8000+1),
		WM_GRAPHPAINT = (0x8000+2),
		WM_ERROR = (0x8000+3)
	};

	/// <summary>
	/// A plain struct of int fields that C# lays out in declaration order.
	/// </summary>
	public struct GP_INFO								/* Graph & Move Information	*/
	{
		public int		lSize;							/* Structure Information Size	*/
		public int		lWidth;							/* &#30011;&#20687;&#12398;&#24133;		*/
		public int		lHeight;						/* &#30011;&#20687;&#12398;&#39640;&#12373;	*/
		public int		lBpp;							/* &#30011;&#20687;&#12398;BPP		*/
		public int		lFps;

	};
	public enum ARTCAMSDK_ERROR
	{
		/// <summary>
		/// Zero alone means success; every other member names a distinct failure.
		/// </summary>
		ARTCAMSDK_NOERROR = 0,
		ARTCAMSDK_NOT_INITIALIZE = 1,
		ARTCAMSDK_DISABLEDDEVICE = 2,
		ARTCAMSDK_CREATETHREAD = 3,
		ARTCAMSDK_CREATEWINDOW = 4,
		ARTCAMSDK_OUTOFMEMORY = 5,
		ARTCAMSDK_CAMERASET = 6,
		ARTCAMSDK_CAMERASIZE = 7,
		ARTCAMSDK_CAPTURE = 8,
		ARTCAMSDK_PARAM = 9,
		ARTCAMSDK_DIRECTSHOW = 10,
		ARTCAMSDK_UNSUPPORTED = 11,
		ARTCAMSDK_UNKNOWN = 12,
		ARTCAMSDK_CAPTURELOST = 13,
		ARTCAMSDK_FILENOTFOUND = 14,
		ARTCAMSDK_FPGASET = 15,
		ARTCAMSDK_TRANSIMAGEFAILED = 16,
	};
}
