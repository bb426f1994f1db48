/*
 * Base for table convertors; each one appends its output tables to the results list it is given.
 */
using System;
using System.Collections.Generic;

namespace JobManager.Convertors
{
    abstract class Convertor
    {
        public abstract void Convert(Database.MXDatabase imdb, String srcScaleType, String srcScalePhase, String destScaleType, String destScalePhase, Driver_Adapter.Table table, List<Driver_Adapter.Table> results);

        protected int ConvertDottedToPaddedVersion(String dotted)
        {
            if (String.IsNullOrEmpty(dotted))
            {
                return 0;
            }
            String[] parsed = dotted.Split('.');
            return Int32.Parse(String.Format("{0}{1}{2}{3}", parsed[0].PadLeft(2, '0'), parsed[1].PadLeft(2, '0'), parsed[2].PadLeft(2, '0'), parsed[3].PadLeft(2, '0')));
        }
    }
}
