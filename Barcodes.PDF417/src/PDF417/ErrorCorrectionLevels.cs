/*
 * Nine numbered error correction levels, 0 to 8, plus an automatic choice.
 */
namespace Barcodes.PDF417
{
  public enum ErrorCorrectionLevels
  {
    ecl_0,
    ecl_1,
    ecl_2,
    ecl_3,
    ecl_4,
    ecl_5,
    ecl_6,
    ecl_7,
    ecl_8,
    eclAuto
  }
}
