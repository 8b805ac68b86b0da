// Stand-in for BaseLicenseProvider of GALDALOR.Instruments.Common (named by LED.cs:19).
// It always refuses: there is no key and no licence. Nothing in this library asks it on the
// LED's behalf; the first commit calls no LicenseManager.
using System;
using System.ComponentModel;

namespace GALDALOR.Instruments.Common
{
    public class BaseLicenseProvider : LicenseProvider
    {
        public override License GetLicense(LicenseContext context, Type type, object instance, bool allowExceptions)
        {
            return null;
        }
    }
}
