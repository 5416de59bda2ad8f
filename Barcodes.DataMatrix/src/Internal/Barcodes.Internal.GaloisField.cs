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
        /// Builds the antilog table (doubled so sums of logs need no modulo) and the log table of
        /// the field with 2^symbolBits elements.
        /// </summary>
        private void InitTables(UInt16 npar)
        {
            m_NumCorrCodewords = npar;
            int size = 1 << symbolBits;
            int v = 1;
            for (int i = 0; i < size - 1; i++)
            {
                antilog[i] = v;
                antilog[i + size - 1] = v;
                log[v] = i;
                v <<= 1;
                if (v >= size)
                    v ^= 0x12D;
            }
        }

        /// <summary>
        /// Builds the generator polynomial (x + a^1)...(x + a^n): generator holds its coefficients,
        /// lowest degree first, and generatorLog their logs.
        /// </summary>
        private void InitGenerator()
        {
            int n = m_NumCorrCodewords;
            generator[0] = 1;
            for (int i = 1; i <= n; i++)
            {
                generator[i] = generator[i - 1];
                for (int j = i - 1; j > 0; j--)
                    generator[j] = generator[j - 1] ^ Mul(generator[j], antilog[i]);
                generator[0] = Mul(generator[0], antilog[i]);
            }
            for (int i = 0; i <= n; i++)
                generatorLog[i] = log[generator[i]];
        }

        private int Mul(int a, int b)
        {
            if (a == 0 || b == 0)
                return 0;
            return antilog[log[a] + log[b]];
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
                    ecc[k] = (byte)(ecc[k + 1] ^ (fb == 0 ? 0 : antilog[log[fb] + generatorLog[n - 1 - k]]));
                ecc[n - 1] = (byte)(fb == 0 ? 0 : antilog[log[fb] + generatorLog[0]]);
            }
            return ecc;
        }
    }
}
