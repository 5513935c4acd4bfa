/*
 * Pulls the preview image out of a drawing file and reports the drawing's version, format and
 * outcome. GetDwgThumbnail reads the first 13 header bytes. It turns the code into a release name
 * through GetVersionDwg and its two digits into a number through GetDwgFormat, then follows stored
 * offsets to a type byte that picks a BMP or PNG path. The BMP path rebuilds a full bitmap file in
 * memory from the stored info header, palette and pixels, while the PNG path decodes with WPF and
 * re-encodes as BMP for GDI+. Each public call resets the status first, and the version, format
 * and header fields keep the values of the latest call for the properties to read.
 */
using System;
using System.Linq;
using System.Text;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Media.Imaging;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace BellaRel
{
    public class CsDwgThumbnail
    {
        /// <summary>
        /// Bitmap file and info headers as rebuilt by the last BMP extraction; the PNG path resets
        /// only the file header.
        /// </summary>
        BitmapFileHeader Bfh;
        BitmapInfoHeader Bih;
        /// <summary>
        /// Number made from characters 5 and 6 of the header code, e.g. "AC1032" gives 32;
        /// GetDwgThumbnail extracts a preview only for values of 15 and above.
        /// </summary>
        short m_PrwVersion;
        string m_DwgFormat;
        string m_DwgVersion;
        /// <summary>
        /// Bare file names; the methods join them to a folder with a backslash when writing copies
        /// of the extracted image.
        /// </summary>
        string m_DwgFileBmpTemp;
        string m_DwgFilePngTemp;
        string m_DwgFolderTemp;
        /// <summary>
        /// Outcome of the latest GetDwgThumbnail or GetDwgVersion call; each sets it to PrwSuccess
        /// on entry and overwrites it on failure.
        /// </summary>
        PreviewStatus m_Status;

        public CsDwgThumbnail()
        {
            m_DwgFileBmpTemp = "DwgThumbnail.bmp";
            m_DwgFilePngTemp = "DwgThumbnail.png";
            // SpecialDirectories.Temp is the current user's temporary folder; the PNG path and
            // BitmapFromSource write their copies into it.
            m_DwgFolderTemp = Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp;
        }

        /// <summary>   
        /// BitmapFileHeader
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public BitmapFileHeader BitmapFileHeader
        {
            get { return Bfh; }
        }

        /// <summary>   
        /// BitmapInfoHeader
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public BitmapInfoHeader BitmapInfoHeader
        {
            get { return Bih; }
        }

        /// <summary>   
        /// Version prévisualisation Dwg
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public short PrwVersion
        {
            get { return m_PrwVersion; }
        }

        /// <summary>   
        /// Version Dwg
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public string DwgVersion
        {
            get { return m_DwgVersion; }
        }

        /// <summary>   
        /// Format Dwg
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public string DwgFormat
        {
            get { return m_DwgFormat; }
        }

        /// <summary>   
        /// Nom du fichier bitmap pour transformation
        /// de l'image prw Dwg.
        /// </summary>
        /// <value>DwgThumbnail.bmp</value>
        /// <returns></returns>
        public string DwgFileBmpTemp
        {
            get { return m_DwgFileBmpTemp; }
        }

        /// <summary>   
        /// Nom du fichier png pour transformation
        /// de l'image prw Dwg.
        /// </summary>
        /// <value>DwgThumbnail.png</value>
        /// <returns></returns>
        public string DwgFilePngTemp
        {
            get { return m_DwgFilePngTemp; }
        }

        /// <summary>   
        /// Dossier Windows pour répertoire temporaire
        /// de création de fichier temporaire.
        /// </summary>
        /// <value>Répertoire Temp de Windows</value>
        /// <returns></returns>
        public string DwgFolderTemp
        {
            get { return m_DwgFolderTemp; }
        }

        /// <summary>   
        /// Statut de l'image
        /// </summary>
        /// <value></value>
        /// <returns></returns>
        public PreviewStatus Status
        {
            get { return m_Status; }
        }

        /// <summary>   
        /// Obtenir le bitmap prévisualisation Dwg passé en paramètre.
        /// </summary>
        /// <param name="StrFileName"></param>
        /// <param name="InvBackColor"></param>
        /// <returns></returns>
        public Bitmap GetDwgThumbnail(string StrFileName, bool InvBackColor)
        {
            // Set first so that a call ending in a successful return does not report the failure
            // of a previous call.
            m_Status = PreviewStatus.PrwSuccess;
            if (File.Exists(StrFileName))
            {
                BinaryReader objBR;
                try
                {
                    // A failure to open the file is turned into DwgFileError and a null result
                    // instead of an exception.
                    objBR = new BinaryReader(File.OpenRead(StrFileName));
                }
                catch (Exception ex)
                {
                    m_Status = PreviewStatus.DwgFileError;
                    return null;
                }
                try
                {
                    int nextStart;
                    int fsPos;
                    byte[] arrbyFileHeader, arrbyDib, arrbyImage;
                    string strDwgVersion = string.Empty;
                    string strHexVerPrw;
                    // The first 8 of these 13 bytes form the version code, possibly padded, e.g.
                    // "AC1018" followed by two zero bytes.
                    arrbyFileHeader = objBR.ReadBytes(13);
                    for (int i = 0; i <= 7; i++)
                        strDwgVersion += Convert.ToChar(arrbyFileHeader[i]);
                    m_DwgVersion = GetVersionDwg(strDwgVersion);
                    // Characters 5 and 6 of the code give the number, e.g. "AC1015" → "15" → 15; a
                    // non-digit there makes ToInt16 throw, and the outer catch reports PrwError.
                    strHexVerPrw = Convert.ToChar(arrbyFileHeader[4]).ToString() + Convert.ToChar(arrbyFileHeader[5]).ToString();
                    if (strHexVerPrw == string.Empty)
                        strHexVerPrw = "0";
                    m_PrwVersion = Convert.ToInt16(strHexVerPrw);
                    // Codes from 15 upward take the preview path; lower numbers end with
                    // PrwVersionNoSupported and no image.
                    if (m_PrwVersion >= 15)
                    {
                        m_DwgFormat = GetDwgFormat(m_PrwVersion);
                        // The int at offset 13 is an absolute offset. After reading it the reader
                        // is at 17, so skipping nextStart - 17 + 30 bytes leaves it at nextStart +
                        // 30, where the type byte is read. Example: nextStart 100 skips 113 bytes
                        // and reaches offset 130.
                        nextStart = objBR.ReadInt32();
                        arrbyFileHeader = objBR.ReadBytes(nextStart - 17 + 30);
                        TypePreview prwType = (TypePreview)objBR.ReadByte();
                        switch (prwType)
                        {
                            case TypePreview.NOPREVIEW:
                                m_Status = PreviewStatus.NoPreview;
                                return null;
                            case TypePreview.PREVIEWBITMAP:
                            // Bitmap and WMF type bytes both go through the same bitmap-rebuilding
                            // path.
                            case TypePreview.PREVIEWWMF:
                                // fsPos is the absolute offset of the stored image; zero means
                                // none is stored, and null is returned while the status stays
                                // PrwSuccess.
                                fsPos = objBR.ReadInt32();
                                if (fsPos == 0)
                                    return null;
                                Bfh.bfType = "BM";
                                Bfh.bfSize = 0;
                                Bfh.bfReserved1 = 0;
                                Bfh.bfReserved2 = 0;
                                // bfSize and bfOffBits are filled in further down, once the pixel
                                // data size is known.
                                Bfh.bfOffBits = 0;

                                nextStart = objBR.ReadInt32();
                                // Skips from the current position up to fsPos, where the stored
                                // info header begins.
                                arrbyFileHeader = objBR.ReadBytes(fsPos - (int)(objBR.BaseStream.Position));

                                // Only the first seven info header fields (24 bytes) come from the
                                // file; the last four are written as zero.
                                Bih.biSize = objBR.ReadInt32();
                                Bih.biWidth = objBR.ReadInt32();
                                Bih.biHeight = objBR.ReadInt32();
                                Bih.biPlanes = objBR.ReadInt16();
                                Bih.biBitCount = objBR.ReadInt16();
                                Bih.biCompression = objBR.ReadInt32();
                                Bih.biSizeImage = objBR.ReadInt32();
                                Bih.biXPelsPerMeter = 0;
                                Bih.biYPelsPerMeter = 0;
                                Bih.biClrUsed = 0;
                                Bih.biClrImportant = 0;

                                // Skips the remaining 16 bytes of the stored 40-byte info header,
                                // then takes 1024 bytes as 256 four-byte palette entries.
                                arrbyFileHeader = objBR.ReadBytes(16);
                                arrbyDib = objBR.ReadBytes(1024);

                                // Each palette entry whose first three bytes are all 255 or all 0
                                // has them XOR-ed with 0xFF, so white becomes black and black
                                // becomes white; the fourth byte and all other colors stay.
                                // Example: FF FF FF 00 → 00 00 00 00.
                                if (InvBackColor)
                                {
                                    if (arrbyDib.Length > 0)
                                    {
                                        for (int i = 0; i <= arrbyDib.Length - 1; i += 4)
                                        {
                                            short R, G, B;
                                            R = Convert.ToInt16(arrbyDib[i]);
                                            G = Convert.ToInt16(arrbyDib[i + 1]);
                                            B = Convert.ToInt16(arrbyDib[i + 2]);
                                            if ((R == 255 & B == 255 & G == 255) | (R == 0 & B == 0 & G == 0))
                                            {
                                                arrbyDib[i] = Convert.ToByte(Convert.ToInt16(arrbyDib[i]) ^ 0xFF);
                                                arrbyDib[i + 1] = Convert.ToByte(Convert.ToInt16(arrbyDib[i + 1]) ^ 0xFF);
                                                arrbyDib[i + 2] = Convert.ToByte(Convert.ToInt16(arrbyDib[i + 2]) ^ 0xFF);
                                            }
                                        }
                                    }
                                }
                                // The pixel bytes follow the palette directly, biSizeImage of
                                // them.
                                arrbyImage = objBR.ReadBytes(Bih.biSizeImage);
                                // 1078 is the 14-byte file header (2+4+2+2+4) plus the 40-byte
                                // info header plus the 1024-byte palette, so the pixels start at
                                // 1078. Example: biSizeImage 20000 gives bfSize 21078.
                                Bfh.bfSize = 1078 + Bih.biSizeImage;
                                Bfh.bfOffBits = 1078;
                                MemoryStream fsmDWG = new MemoryStream();
                                // 0x42 0x4D is the "BM" signature; BitConverter writes the header
                                // fields in the machine's byte order, which is little-endian on
                                // the usual Windows hardware.
                                fsmDWG.WriteByte(0x42);
                                fsmDWG.WriteByte(0x4D);
                                fsmDWG.Write(BitConverter.GetBytes(Bfh.bfSize), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bfh.bfReserved1), 0, 2);
                                fsmDWG.Write(BitConverter.GetBytes(Bfh.bfReserved2), 0, 2);
                                fsmDWG.Write(BitConverter.GetBytes(Bfh.bfOffBits), 0, 4);

                                fsmDWG.Write(BitConverter.GetBytes(Bih.biSize), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biWidth), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biHeight), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biPlanes), 0, 2);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biBitCount), 0, 2);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biCompression), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biSizeImage), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biXPelsPerMeter), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biYPelsPerMeter), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biClrUsed), 0, 4);
                                fsmDWG.Write(BitConverter.GetBytes(Bih.biClrImportant), 0, 4);
                                fsmDWG.Write(arrbyDib, 0, arrbyDib.Length);
                                fsmDWG.Write(arrbyImage, 0, arrbyImage.Length);
                                // A copy of the rebuilt bitmap file is written under My Documents
                                // with the DwgFileBmpTemp name, replacing any earlier copy.
                                File.WriteAllBytes(Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments + "\\" + m_DwgFileBmpTemp, fsmDWG.ToArray());
                                // The stream is rewound first. GDI+ keeps it for the life of
                                // the Bitmap, so it is not disposed here.
                                fsmDWG.Position = 0;
                                Bitmap bmp = new Bitmap(fsmDWG);
                                m_Status = PreviewStatus.PrwSuccess;
                                return bmp;
                            case TypePreview.PREVIEWpng:
                                // Same offset walk as the BMP path: fsPos is where the image
                                // starts, and the second int then serves as the PNG byte length.
                                fsPos = objBR.ReadInt32();
                                if (fsPos == 0)
                                    return null;
                                Bfh.bfType = "BM";
                                Bfh.bfSize = 0;
                                Bfh.bfReserved1 = 0;
                                Bfh.bfReserved2 = 0;
                                Bfh.bfOffBits = 0;
                                nextStart = objBR.ReadInt32();
                                arrbyFileHeader = objBR.ReadBytes(fsPos - (int)(objBR.BaseStream.Position));

                                // Takes nextStart bytes as the complete PNG data.
                                arrbyFileHeader = objBR.ReadBytes(nextStart);
                                MemoryStream msFileBmp = new MemoryStream(arrbyFileHeader);
                                // Writes a copy of the PNG into the temp folder under the
                                // DwgFilePngTemp name.
                                File.WriteAllBytes(m_DwgFolderTemp + "\\" + m_DwgFilePngTemp, msFileBmp.ToArray());
                                // This Read moves the stream position to its end, so the next line
                                // must rewind to 0 before the decoder reads.
                                msFileBmp.Read(arrbyFileHeader, 0, arrbyFileHeader.Length);
                                msFileBmp.Position = 0;
                                Bitmap iPngBmp = BitmapFromPng(msFileBmp);
                                // When BitmapFromPng returns null, this GetPixel throws, and the
                                // outer catch sets PrwError.
                                Color cPxl = iPngBmp.GetPixel(0, 0);
                                // With InvBackColor, black and white are swapped when a palette
                                // exists. Palette is reassigned because GDI+ hands out a copy of it.
                                if (InvBackColor && iPngBmp.Palette.Entries.Length > 0)
                                    iPngBmp.Palette = InvsBackColor(iPngBmp.Palette);
                                return iPngBmp;
                            // Any other type byte is treated as having no preview.
                            default :
                                m_Status = PreviewStatus.NoPreview;
                                return null;
                        }
                    }
                    else
                    {
                        m_Status = PreviewStatus.PrwVersionNoSupported;
                        return null;
                    }
                }
                catch (Exception ex)
                {
                    // Any exception from parsing, decoding or writing the copies ends here,
                    // returning null with PrwError.
                    m_Status = PreviewStatus.PrwError;
                    return null;
                }
                finally
                {
                    // Closes the reader and its file stream on every way out of the try, including
                    // the early returns inside the switch.
                    objBR.Close();
                }
            }
            else
            {
                m_Status = PreviewStatus.DwgFileError;
                return null;
            }
        }

        /// <summary>The PNG preview decoded with WPF, in a method of its own so that GetDwgThumbnail also runs
        /// where WPF's PresentationCore is missing (Mono) for the drawings without a PNG preview.</summary>
        private Bitmap BitmapFromPng(Stream msFileBmp)
        {
            // PreservePixelFormat keeps the PNG's own pixel format rather than converting it; only
            // the first frame is used.
            PngBitmapDecoder pngBitmapDecoder = new PngBitmapDecoder(msFileBmp, BitmapCreateOptions.PreservePixelFormat, BitmapCacheOption.Default);
            BitmapSource iPngSource = pngBitmapDecoder.Frames[0];
            return BitmapFromSource(iPngSource);
        }

        /// <summary>   
        /// Convertir la source d'un bitmap en bitmap .net
        /// </summary>
        /// <param name="bitmapsource"></param>
        /// <returns></returns>
        private Bitmap BitmapFromSource(BitmapSource bitmapsource)
        {
            Bitmap bitmap = null;
            try
            {
                // Re-encodes the WPF frame as BMP in memory so that GDI+ can load it.
                using (MemoryStream outStream = new MemoryStream())
                {
                    BmpBitmapEncoder enc = new BmpBitmapEncoder();
                    enc.Frames.Add(BitmapFrame.Create(bitmapsource));
                    enc.Save(outStream);
                    // Writes a BMP copy to the temp folder under the DwgFileBmpTemp name.
                    File.WriteAllBytes(m_DwgFolderTemp + "\\" + m_DwgFileBmpTemp, outStream.ToArray());
                    // The Bitmap is built from a separate copy of the data, kept open for the life
                    // of the Bitmap, since GDI+ may need it again later for a lazy read.
                    bitmap = new Bitmap(new MemoryStream(outStream.ToArray()));
                }
            }
            catch (Exception ex)
            {
            }

            // Stays null when encoding, writing or loading threw, because the catch drops the
            // exception.
            return bitmap;
        }

        /// <summary>   
        /// Inverse les couleurs Blanc et Noir de la palette d'une image.
        /// </summary>
        /// <param name="cPalette"></param>
        /// <returns></returns>
        private ColorPalette InvsBackColor(ColorPalette cPalette)
        {
            {
                // ToArgb comparison swaps only fully opaque pure black (FF000000) and pure white
                // (FFFFFFFF); near-black, near-white and transparent entries stay.
                Color pColor;
                for (int i = 0; i <= cPalette.Entries.Length - 1; i++)
                {
                    pColor = cPalette.Entries[i];
                    if ((pColor.ToArgb() == Color.Black.ToArgb()))
                        cPalette.Entries[i] = Color.White;
                    else if ((pColor.ToArgb() == Color.White.ToArgb()))
                        cPalette.Entries[i] = Color.Black;
                }
            }
            // Returns the same palette object, with its entries edited in place.
            return cPalette;
        }

        /// <summary>   
        /// Convertir la version Dwg en texte.
        /// </summary>
        /// <param name="DwgVer"></param>
        /// <returns></returns>
        private string GetVersionDwg(string DwgVer)
        {
            string strVersion = string.Empty;
            // Trims trailing zero characters, then spaces and other whitespace. The caller passes 8
            // characters, so trailing bytes after a 6-character code must be zero or whitespace.
            string strDwgVer = DwgVer.TrimEnd('\0').Trim();
            // CompareString with true ignores case and returns 0 on a match, so "ac1015" also
            // matches; the non-short-circuit | evaluates every comparison in a group.
            if (Operators.CompareString(strDwgVer, "AC1001", true) == 0)
            {
                // Some codes map to an empty string rather than a name, as here and for AC1500,
                // AC1800 and AC1800a.
                strVersion = string.Empty;
            }
            else if (Operators.CompareString(strDwgVer, "AC1002", true) == 0)
            {
                strVersion = "AutoCAD 2.5";
            }
            else if (Operators.CompareString(strDwgVer, "AC1003", true) == 0)
            {
                strVersion = "AutoCAD 2.6";
            }
            else if (Operators.CompareString(strDwgVer, "AC1004", true) == 0 | Operators.CompareString(strDwgVer, "AC1005", true) == 0)
            {
                strVersion = "AutoCAD Release 9";
            }
            else if (Operators.CompareString(strDwgVer, "AC1006", true) == 0 | Operators.CompareString(strDwgVer, "AC1007", true) == 0 | Operators.CompareString(strDwgVer, "AC1008", true) == 0)
            {
                strVersion = "AutoCAD Release 10";
            }
            else if (Operators.CompareString(strDwgVer, "AC1009", true) == 0 | Operators.CompareString(strDwgVer, "AC1010", true) == 0 | Operators.CompareString(strDwgVer, "AC1011", true) == 0)
            {
                strVersion = "AutoCAD Release 12";
            }
            else if (Operators.CompareString(strDwgVer, "AC1012", true) == 0)
            {
                strVersion = "AutoCAD Release 13";
            }
            else if (Operators.CompareString(strDwgVer, "AC1013", true) == 0)
            {
                strVersion = "AutoCAD Release 14 (mid version)";
            }
            else if (Operators.CompareString(strDwgVer, "AC1014", true) == 0)
            {
                strVersion = "AutoCAD Release 14 (final version)";
            }
            else if (Operators.CompareString(strDwgVer, "AC1015", true) == 0)
            {
                strVersion = "AutoCAD 2000";
            }
            else if (Operators.CompareString(strDwgVer, "AC1500", true) == 0 | Operators.CompareString(strDwgVer, "AC1800", true) == 0 | Operators.CompareString(strDwgVer, "AC1800a", true) == 0)
            {
                strVersion = string.Empty;
            }
            else if (Operators.CompareString(strDwgVer, "AC1018", true) == 0)
            {
                strVersion = "AutoCAD 2006";
            }
            else if (Operators.CompareString(strDwgVer, "AC1021", true) == 0)
            {
                strVersion = "AutoCAD 2007";
            }
            else if (Operators.CompareString(strDwgVer, "AC1024", true) == 0)
            {
                strVersion = "AutoCAD 2010-2011-2012";
            }
            else if (Operators.CompareString(strDwgVer, "AC1027", true) == 0)
            {
                strVersion = "AutoCAD 2013-2017";
            }
            else if (Operators.CompareString(strDwgVer, "AC1032", true) == 0)
            {
                strVersion = "AutoCAD 2018-2024";
            }
            else
            {
                // Anything unmatched, including a code followed by other non-whitespace bytes,
                // gets this label.
                strVersion = "version inconnue";
            }

            return strVersion;
        }

        /// <summary>   
        /// Obtenir la version Dwg passée par le nom du fichier.
        /// </summary>
        /// <param name="FileName"></param>
        /// <returns></returns>
        public string GetDwgVersion(string FileName)
        {
            // Returns the release name, or an empty string when the file cannot be opened or read;
            // the status is DwgFileError in both cases.
            string strDwgVersion = string.Empty;
            BinaryReader objBR = null;
            m_Status = PreviewStatus.PrwSuccess;
            try
            {
                objBR = new BinaryReader(File.OpenRead(FileName));
            }
            catch (Exception ex)
            {
                m_Status = PreviewStatus.DwgFileError;
            }
            // Reading is skipped when the open failed, so objBR is never used while null.
            if (m_Status != PreviewStatus.DwgFileError)
            {
                try
                {
                    byte[] arrbyFileHeader;
                    string strNumVersion = string.Empty;
                    arrbyFileHeader = objBR.ReadBytes(13);
                    for (int i = 0; i <= 7; i++)
                        strNumVersion += Convert.ToChar(arrbyFileHeader[i]);
                    strDwgVersion = GetVersionDwg(strNumVersion);
                    string strHexVerPrw;
                    strHexVerPrw = Convert.ToChar(arrbyFileHeader[4]).ToString() + Convert.ToChar(arrbyFileHeader[5]).ToString();
                    if (strHexVerPrw == string.Empty)
                        strHexVerPrw = "0";
                    m_PrwVersion = Convert.ToInt16(strHexVerPrw);
                    // Unlike GetDwgThumbnail, the format is set for any number, so values below 15
                    // give "Format inconnu".
                    m_DwgFormat = GetDwgFormat(m_PrwVersion);
                }
                catch (Exception ex)
                {
                    // Files shorter than 8 bytes and non-digit version characters end here with
                    // DwgFileError.
                    m_Status = PreviewStatus.DwgFileError;
                }
                finally
                {
                    objBR.Close();
                }
            }
            return strDwgVersion;
        }

        /// <summary>
        /// Maps the number from the header code to a label. Numbers not listed, such as 17, 19, 20
        /// or anything below 15, give "Format inconnu". Example: 32 → "Format 2018".
        /// </summary>
        private string GetDwgFormat(short sPrwVersion)
        {
            string strVersion = string.Empty;
            switch (sPrwVersion)
            {
                case 15:
                    {
                        strVersion = "Format 2000";
                        break;
                    }

                case 16:
                    {
                        strVersion = "Format 2005";
                        break;
                    }

                case 18:
                    {
                        strVersion = "Format 2006";
                        break;
                    }

                case 21:
                    {
                        strVersion = "Format 2007";
                        break;
                    }

                case 24:
                    {
                        strVersion = "Format 2010";
                        break;
                    }

                case 25:
                    {
                        strVersion = "Format 2011";
                        break;
                    }

                case 26:
                    {
                        strVersion = "Format 2012";
                        break;
                    }

                case 27:
                    {
                        strVersion = "Format 2013";
                        break;
                    }

                case 28:
                    {
                        strVersion = "Format 2014";
                        break;
                    }

                case 29:
                    {
                        strVersion = "Format 2015";
                        break;
                    }

                case 30:
                    {
                        strVersion = "Format 2016";
                        break;
                    }

                case 31:
                    {
                        strVersion = "Format 2017";
                        break;
                    }

                case 32:
                    {
                        strVersion = "Format 2018";
                        break;
                    }

                case 33:
                    {
                        strVersion = "Format 2019";
                        break;
                    }

                case 34:
                    {
                        strVersion = "Format 2020";
                        break;
                    }

                case 35:
                    {
                        strVersion = "Format 2021";
                        break;
                    }

                case 36:
                    {
                        strVersion = "Format 2022";
                        break;
                    }

                case 37:
                    {
                        strVersion = "Format 2023";
                        break;
                    }

                case 38:
                    {
                        strVersion = "Format 2024";
                        break;
                    }

                case 39:
                    {
                        strVersion = "Format 2025";
                        break;
                    }

                default:
                    {
                        strVersion = "Format inconnu";
                        break;
                    }
            }

            return strVersion;
        }
    }
}
