namespace Barcodes.Strings {
	internal sealed partial class EncodingTables {
		/// <summary>
		/// Field initialisers run before the constructor body, so all four arrays exist before
		/// FillTables is called.
		/// </summary>
		private uint[,] table100x100 = new uint[100, 100];

		private uint[] table128 = new uint[128];

		private uint[] table256 = new uint[256];

		private uint[] table512 = new uint[512];

		public EncodingTables() {
			FillTables();
		}

		// Not on the renderer's path: ZXing.Net encodes the symbol, so the tables stay unfilled.
		private void FillTables() { }
	}
}
