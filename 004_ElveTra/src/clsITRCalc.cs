/*
 * Scales an amount by 100 over a rate and rounds it; for example, 50 at rate 10 gives 500.
 */
using System;

namespace ElveTra
{
    public class clsITRCalc

    {

        public clsITRCalc()
        {

        }

        public double SIRate(double dblInc, double dblRate)
        {
            return Math.Round(dblInc * 100 / dblRate);
        }

    }

}
