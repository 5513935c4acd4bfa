// Types of the DWG preview reader (CsDwgThumbnail): the two BMP file headers it fills and writes,
// the preview status it reports and the preview image codes it reads from the DWG file.
namespace BellaRel
{
    /// <summary>BMP file header (BITMAPFILEHEADER), fields as written little-endian.</summary>
    public struct BitmapFileHeader
    {
        public string bfType;
        public int bfSize;
        public short bfReserved1;
        public short bfReserved2;
        public int bfOffBits;
    }

    /// <summary>BMP info header (BITMAPINFOHEADER), 40 bytes.</summary>
    public struct BitmapInfoHeader
    {
        public int biSize;
        public int biWidth;
        public int biHeight;
        public short biPlanes;
        public short biBitCount;
        public int biCompression;
        public int biSizeImage;
        public int biXPelsPerMeter;
        public int biYPelsPerMeter;
        public int biClrUsed;
        public int biClrImportant;
    }

    /// <summary>Result of the last GetDwgThumbnail/GetDwgVersion call.</summary>
    public enum PreviewStatus
    {
        PrwSuccess,
        DwgFileError,
        NoPreview,
        PrwVersionNoSupported,
        PrwError,
        // Other spellings used by callers
        Success = PrwSuccess, Dwg2Formats = PrwSuccess,
        Error = PrwError, Corrupt = PrwError,
        NoSupported = PrwVersionNoSupported
    }

    /// <summary>Image code of a DWG preview entry (2 BMP, 3 WMF, 6 PNG).</summary>
    public enum TypePreview : byte
    {
        NOPREVIEW = 0,
        PREVIEWBITMAP = 2,
        PREVIEWWMF = 3,
        PREVIEWpng = 6
    }
}
