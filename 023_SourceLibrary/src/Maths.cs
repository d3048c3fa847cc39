/*
 * Scales a value change by the unused part of a 365-day year: (1 − days/365) × (new − old), e.g.
 * 100 to 200 over 73 days gives 0.8 × 100 = 80.
 */
using System;

namespace SourceLibrary
{
    public static class Maths
    {
        public static float calcProRata(float oldValue, float newValue, DateTime oldDate, DateTime newDate)
        {
            float proRataValue = 0;
            try
            {
                float diffInValues = newValue - oldValue;
                // Days counts whole days only. A later oldDate makes it negative, which pushes the
                // factor above 1.
                int diffInDays = newDate.Subtract(oldDate).Days;
                proRataValue = (float)diffInDays / 365;
                proRataValue = 1 - proRataValue;
                proRataValue *= diffInValues;
    	    }
	        catch (Exception ex)
            {
                throw ex;
            }
    	return proRataValue;
        }
    }
}
