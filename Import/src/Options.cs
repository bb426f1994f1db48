/*
 * Plain holder for run settings; the flags default to false, and Files and AugmentationFile stay
 * null until assigned.
 */
using System.Collections.Generic;

namespace Import
{
    class Options
    {
        public bool ValidateOnly { get; set; }
        public bool StopOnErrors { get; set; }
        public bool DontSendChanges { get; set; }
        public bool CommitIfDifferent { get; set; }
        public List<string> Files { get; set; }
        public string AugmentationFile { get; set; }
    }

}
