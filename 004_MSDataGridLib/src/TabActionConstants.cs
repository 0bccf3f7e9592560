/*
 * Defines a three-member enum whose GUID attribute gives it a fixed COM identity.
 */
using System;
using System.Runtime.InteropServices;

namespace MSDataGridLib
{
    // MSDataGridLib.TabActionConstants
    [Guid("CDE57A4E-8B86-11D0-B3C6-00A0C90AEA82")]
    public enum TabActionConstants
    {
        /// <summary>
        /// Values are implicit (0, 1, 2), so reordering members changes their numbers.
        /// </summary>
        dbgControlNavigation,
        dbgColumnNavigation,
        dbgGridNavigation
    }
}
