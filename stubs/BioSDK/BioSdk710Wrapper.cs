// Stand-in for the BioSDK-710 fingerprint SDK wrapper (BioSdk710Wrapper / BioSDK710Exception),
// the vendor's NFIQ, template extraction and matching library, which can't be had.
// NFIQ is graded from the image's contrast; a template is the ridge orientation of each 16x16
// block; two templates score by how well their orientations agree (20000 when identical).
using System;
using System.Runtime.InteropServices;
using System.Text;

namespace DorlaZo
{
    public class BioSDK710Exception : Exception
    {
        public int ErrorCode;

        public BioSDK710Exception(int errorCode) : base("BioSDK-710 error " + errorCode)
        {
            ErrorCode = errorCode;
        }
    }

    public static class BioSdk710Wrapper
    {
        const int Block = 16;
        const byte NoRidge = 255;
        const double FullScore = 20000;

        public static int InitExtract(string licencePath, string param, int contextLength, StringBuilder path)
        {
            return 0;
        }

        public static int InitMatch(string licencePath, string param, ref int contextLength, StringBuilder path)
        {
            return 0;
        }

        public static int MaxTemplateSize(ref int templateSize, StringBuilder path)
        {
            templateSize = 2048;
            return 0;
        }

        // nfiq 1 (best) to 5 (worst) from the standard deviation of the grey levels.
        public static int ComputeNFIQ(ref int nfiq, ref float quality, IntPtr rawImage, int width, int height, int bitsPerPixel, int dpi)
        {
            byte[] image = new byte[width * height];
            Marshal.Copy(rawImage, image, 0, image.Length);
            double sum = 0, sum2 = 0;
            foreach (byte b in image) { sum += b; sum2 += b * b; }
            double mean = sum / image.Length;
            double sd = Math.Sqrt(Math.Max(0, sum2 / image.Length - mean * mean));
            quality = (float)Math.Min(1.0, sd / 64);
            nfiq = sd >= 60 ? 1 : sd >= 45 ? 2 : sd >= 30 ? 3 : sd >= 15 ? 4 : 5;
            return 0;
        }

        // Template: width and height in blocks, then one byte per block: the ridge orientation in
        // 0..179 degrees, or 255 where the block has no ridges.
        public static int ExtractTemplate(byte[] image, int height, int width, int resolutionX, int resolutionY, int format, byte[] template, ref int templateSize, StringBuilder path)
        {
            int bw = width / Block, bh = height / Block;
            if (image == null || image.Length < width * height || bw * bh + 2 > template.Length)
                return -1;
            template[0] = (byte)bw;
            template[1] = (byte)bh;
            for (int by = 0; by < bh; by++)
                for (int bx = 0; bx < bw; bx++)
                {
                    double gxx = 0, gyy = 0, gxy = 0;
                    for (int y = by * Block + 1; y < (by + 1) * Block - 1; y++)
                        for (int x = bx * Block + 1; x < (bx + 1) * Block - 1; x++)
                        {
                            double gx = image[y * width + x + 1] - image[y * width + x - 1];
                            double gy = image[(y + 1) * width + x] - image[(y - 1) * width + x];
                            gxx += gx * gx; gyy += gy * gy; gxy += gx * gy;
                        }
                    double energy = gxx + gyy;
                    double coherence = energy == 0 ? 0 : Math.Sqrt((gxx - gyy) * (gxx - gyy) + 4 * gxy * gxy) / energy;
                    byte value = NoRidge;
                    if (energy / (Block * Block) > 100 && coherence > 0.3)
                    {
                        double angle = 0.5 * Math.Atan2(2 * gxy, gxx - gyy) * 180 / Math.PI + 90;
                        value = (byte)((int)Math.Round(angle) % 180);
                    }
                    template[2 + by * bw + bx] = value;
                }
            templateSize = bw * bh + 2;
            return 0;
        }

        // Score: FullScore times the mean agreement cos(2 * angle difference) over the blocks that
        // both templates hold, counted against all blocks that either holds.
        public static int MatchTemplate(byte[] reference, byte[] claimed, uint sizeReference, uint sizeClaimed, ref double score, StringBuilder path)
        {
            if (sizeReference < 2 || sizeReference != sizeClaimed || reference[0] != claimed[0] || reference[1] != claimed[1])
                return -1;
            double agreement = 0;
            int blocks = 0;
            for (int i = 2; i < sizeReference; i++)
            {
                if (reference[i] == NoRidge && claimed[i] == NoRidge) continue;
                blocks++;
                if (reference[i] == NoRidge || claimed[i] == NoRidge) continue;
                agreement += Math.Cos(2 * (reference[i] - claimed[i]) * Math.PI / 180);
            }
            score = blocks == 0 ? 0 : Math.Max(0, agreement / blocks) * FullScore;
            return 0;
        }
    }
}
