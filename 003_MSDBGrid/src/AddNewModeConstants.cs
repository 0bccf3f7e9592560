/*
 * Maps three named constants to the integer values 0, 1, 2.
 */
namespace MSDBGrid
{
  public enum AddNewModeConstants
  {
    dbgNoAddNew = 0,
    dbgAddNewCurrent = 1,
    dbgAddNewPending = 2,
  }
}
