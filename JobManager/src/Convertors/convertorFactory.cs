/*
 * Sends each table of a database through a convertor chosen by source scale type, destination
 * scale type and table short name. When no conversion is needed, all tables pass through
 * unchanged. Convertor instances are shared process-wide through one static dictionary, which also
 * caches every lookup result. Tables with no registered convertor fall back to a skip convertor.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace JobManager.Convertors
{
    class ConvertorFactory
    {
        private static String defaultDatabaseCapabilityFolder = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Scales", "Capabilities", "Database");
        private static Dictionary<String, Convertor> convertors = new Dictionary<String, Convertor>();
        private static Convertor defaultSkipConvertor = new SkipConvertor();
        private static Convertor defaultCopyConvertor = new CopyConvertor();
        private static Convertor defaultCapValidatedCopyConvertor = new CapValidatedCopyConvertor();
        private static Convertor defaultXtraSecondaryDataConvertor = new XtraSecondaryDataConvertor();

        /// <summary>
        /// Registrations use the table short name alone and are the last fallback before the skip
        /// convertor. The validated-copy and secondary-data entries each share one instance, so
        /// their caches span tables.
        /// </summary>
        static ConvertorFactory()
        {
            // table format converters
            convertors.Add("MACH", new MachineTableConvertor());
            convertors.Add("DEPT", defaultCapValidatedCopyConvertor);
            convertors.Add("PLU", defaultCapValidatedCopyConvertor);
            convertors.Add("PLUBAND", defaultCapValidatedCopyConvertor);
            convertors.Add("MEDIA", defaultXtraSecondaryDataConvertor);
            convertors.Add("LFMT", defaultXtraSecondaryDataConvertor);
            convertors.Add("DKYB", defaultXtraSecondaryDataConvertor);
            convertors.Add("PLUGRP", defaultXtraSecondaryDataConvertor);
            convertors.Add("ADV", defaultXtraSecondaryDataConvertor);
            convertors.Add("ADVPL", defaultXtraSecondaryDataConvertor);
            convertors.Add("ADVINPL", defaultXtraSecondaryDataConvertor);
            convertors.Add("PLUSCH", defaultXtraSecondaryDataConvertor);
            convertors.Add("CONTINPLU", defaultXtraSecondaryDataConvertor);
            convertors.Add("PLUNUTRI", defaultXtraSecondaryDataConvertor);
            convertors.Add("MSG", defaultXtraSecondaryDataConvertor);
            convertors.Add("TAX", defaultXtraSecondaryDataConvertor);
            convertors.Add("CONT", defaultXtraSecondaryDataConvertor);
        }

        public ConvertorFactory()
        { }

        public static List<Driver_Adapter.Table> Convert(Database.MXDatabase imdb, String scaleType, String scalePhase, List<Driver_Adapter.Table> tables)
        {
            List<Driver_Adapter.Table> filteredTables = new List<Driver_Adapter.Table>();

            String srcScaleType = imdb.ScaleType.ToUpperInvariant();
            String srcScalePhase = imdb.Version;
            // try to preserve the case supplied by the Command if there is no difference
            String destScaleType = scaleType.ToUpperInvariant();
            String destScalePhase = scalePhase;

            // don't convert if the scale info is the same or the target isn't set
            if (destScaleType.Equals(srcScaleType) && destScalePhase.Equals(srcScalePhase) ||
                destScaleType.Length == 0      && destScalePhase.Length == 0)
            {
                filteredTables.AddRange(tables);
            }
            else
            {
                foreach (Driver_Adapter.Table table in tables)
                {
                    // Short names are upper-cased to match the registration keys.
                    Convertor convertor = GetConvertor(srcScaleType, srcScalePhase, destScaleType, destScalePhase, table.ShortName.ToUpperInvariant());
                    convertor.Convert(imdb, srcScaleType, srcScalePhase, destScaleType, destScalePhase, table, filteredTables);
                }
            }
            return filteredTables;
        }

        private static Convertor GetConvertor(String srcScaleType, String srcScalePhase, String destScaleType, String destScalePhase, String table)
        {
            Convertor convertor;
            String versionKey = String.Format("{0}:{1}:{2}", srcScaleType, destScaleType, table);
            // if not "TIW:INT:DEPT", try "TIW:INT"
            if (!convertors.TryGetValue(versionKey, out convertor))
            {
                // if not "TIW:INT", try "DEPT"
                if (!convertors.TryGetValue(String.Format("{0}:{1}", srcScaleType, destScaleType), out convertor))
                {
                    if (!convertors.TryGetValue(table, out convertor))
                        convertor = defaultSkipConvertor;
                }
                // Whatever was found, including the skip convertor, is stored under the full key
                // so the next lookup for this pair and table succeeds on the first try. Phases are
                // not part of any key, so one choice serves every phase pair for the same types
                // and table.
                convertors.Add(versionKey, convertor);
            }
            return convertor;
        }
    }
}
