/*
 * Each of these Convertor subclasses decides whether an incoming Table is added to the results
 * list. One passes every table through, one keeps only tables whose action is Send, and one adds
 * nothing. The last keeps a table only when both scale types are "XM SERIES" and both phases,
 * after ConvertDottedToPaddedVersion, reach 5000000.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Database;
using Driver_Adapter;

namespace JobManager.Convertors
{
    internal class CopyConvertor : Convertor
    {
        public override void Convert(MXDatabase imdb, string srcScaleType, string srcScalePhase, string destScaleType, string destScalePhase, Table table, List<Table> results)
        {
            results.Add(table);
        }
    }

    internal class MachineTableConvertor : Convertor
    {
        public override void Convert(MXDatabase imdb, string srcScaleType, string srcScalePhase, string destScaleType, string destScalePhase, Table table, List<Table> results)
        {
            // Tables with any other TableAction are dropped, so the caller gets nothing back for
            // them.
            if (table.TableAction == Driver_Adapter.Table.TableActionEnum.Send)
            {
                results.Add(table);
            }
        }
    }

    internal class SkipConvertor : Convertor
    {
        public override void Convert(MXDatabase imdb, string srcScaleType, string srcScalePhase, string destScaleType, string destScalePhase, Table table, List<Table> results)
        {
            // Do Nothing
        }

    }

    // Special Case: Currently this is the only one of these that I have seen.
    // XM has moved secondary data out of machine table and into secondary data table
    internal class XtraSecondaryDataConvertor : Convertor
    {

        public override void Convert(MXDatabase imdb, string srcScaleType, string srcScalePhase, string destScaleType, string destScalePhase, Driver_Adapter.Table table, List<Table> results)
        {
            int srcCoreVersion, destCoreVersion;
            
            // Both phases go through the same conversion so that they can be compared as integers
            // against one threshold.
            srcCoreVersion = ConvertDottedToPaddedVersion(srcScalePhase);
            destCoreVersion = ConvertDottedToPaddedVersion(destScalePhase);
           

            // All four conditions must hold; a mismatched scale type or either phase below 5000000
            // leaves results unchanged.
            if (srcScaleType == "XM SERIES" && destScaleType == "XM SERIES"
                && srcCoreVersion >= 5000000 && destCoreVersion >= 5000000)
            {
                results.Add(table);
            }
        }
    }
}
