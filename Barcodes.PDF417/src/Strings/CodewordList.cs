/*
 * Names an ArrayList subtype whose only constructor presets capacity; items stay untyped objects.
 */
using System.Collections;

namespace Barcodes.Strings {
	internal class CodewordList : ArrayList {
		public CodewordList(int cap) : base(cap) { }
	}
}
