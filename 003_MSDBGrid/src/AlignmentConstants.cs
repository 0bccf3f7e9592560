/*
 * Maps four named constants to consecutive integer values 0 through 3.
 */
namespace MSDBGrid
{
  public enum AlignmentConstants
  {
    dbgLeft = 0,
    dbgRight = 1,
    dbgCenter = 2,
    dbgGeneral = 3,
  }
}
