using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;

namespace ToolJaltalorBase
{
    public class Base
    {
        public Base()
        {

        }
        public int intRnd(int min, int max)
        {
            return checked((int)Math.Round(Conversion.Int((max - min + 1) * VBMath.Rnd() + min)));
        }
    }
}
