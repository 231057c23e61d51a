using Microsoft.VisualBasic;

namespace ToolJaltalorBase
{
    public class Base
    {
        public Base()
        {
            // Seeds Rnd from the clock, so each run gets its own sequence.
            VBMath.Randomize();
        }
        public int intRnd(int min, int max)
        {
            return checked((int)Conversion.Int((max - min + 1) * VBMath.Rnd() + min));
        }
    }
}
