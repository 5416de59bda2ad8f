using System;

namespace Barcodes.Internal
{
    /// <summary>
    /// Reed-Solomon error correction over GF(256) with the ECC200 field polynomial
    /// x^8 + x^5 + x^3 + x^2 + 1 and generator roots alpha^1 to alpha^npar.
    /// </summary>
    partial class GaloisField
    {
        /// <summary>
        /// Builds the antilog table (cmulpoly, doubled so sums of logs need no modulo) and the log
        /// table (gflog) of the field with 2^gfrootpol elements.
        /// </summary>
        private void InitGFI(UInt16 npar)
        {
            m_NumCorrCodewords = npar;
            int size = 1 << gfrootpol;
            int v = 1;
            for (int i = 0; i < size - 1; i++)
            {
                cmulpoly[i] = v;
                cmulpoly[i + size - 1] = v;
                gflog[v] = i;
                v <<= 1;
                if (v >= size)
                    v ^= 0x12D;
            }
        }

        /// <summary>
        /// Builds the generator polynomial (x + a^1)...(x + a^n): cgfpoly holds its coefficients,
        /// lowest degree first, and gfexp their logs.
        /// </summary>
        private void InitGen()
        {
            int n = m_NumCorrCodewords;
            cgfpoly[0] = 1;
            for (int i = 1; i <= n; i++)
            {
                cgfpoly[i] = cgfpoly[i - 1];
                for (int j = i - 1; j > 0; j--)
                    cgfpoly[j] = cgfpoly[j - 1] ^ Mul(cgfpoly[j], cmulpoly[i]);
                cgfpoly[0] = Mul(cgfpoly[0], cmulpoly[i]);
            }
            for (int i = 0; i <= n; i++)
                gfexp[i] = gflog[cgfpoly[i]];
        }

        private int Mul(int a, int b)
        {
            if (a == 0 || b == 0)
                return 0;
            return cmulpoly[gflog[a] + gflog[b]];
        }

        /// <summary>
        /// Returns the error correction codewords of the given data codewords, highest degree
        /// first, as they follow the data in the symbol.
        /// </summary>
        public byte[] Encode(byte[] data)
        {
            int n = m_NumCorrCodewords;
            byte[] ecc = new byte[n];
            foreach (byte d in data)
            {
                int fb = d ^ ecc[0];
                for (int k = 0; k < n - 1; k++)
                    ecc[k] = (byte)(ecc[k + 1] ^ (fb == 0 ? 0 : cmulpoly[gflog[fb] + gfexp[n - 1 - k]]));
                ecc[n - 1] = (byte)(fb == 0 ? 0 : cmulpoly[gflog[fb] + gfexp[0]]);
            }
            return ecc;
        }
    }
}
