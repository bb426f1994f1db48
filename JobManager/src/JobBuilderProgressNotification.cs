/*
 * Carries one network's identity and its job-generation state, and turns that state into an icon
 * image for display. The image is not stored; it is worked out from the current state each time it
 * is read.
 */
namespace JobManager
{
    public class JobBuilderProgressNotification
    {
        /// <summary>
        /// With no arguments, NetworkID is 0, both strings are null and JobGenerationState is
        /// Generating, since that member has the value 0.
        /// </summary>
        public JobBuilderProgressNotification()
        {
        }

        public JobBuilderProgressNotification(
            long NetworkID,
            string NetworkDescription,
            string NetworkAddress,
            JobGenerationStateEnum JobGenerationState)
        {
            this.NetworkID = NetworkID;
            this.NetworkDescription = NetworkDescription;
            this.NetworkAddress = NetworkAddress;
            this.JobGenerationState = JobGenerationState;
        }

        public long NetworkID { get; set; }

        public string NetworkDescription { get; set; }

        public string NetworkAddress { get; set; }

        public JobGenerationStateEnum JobGenerationState { get; set; }

        /// <summary>
        /// A state change shows up on the next read. Errored, Pending and any value outside the
        /// enum all return the same yellow tick.
        /// </summary>
        public System.Drawing.Image JobGenerationStateImage
        {
            get
            {
                switch (JobGenerationState)
                {
                    case JobGenerationStateEnum.Errored:
                        return Properties.Resources.Tick_Yellow_24x24;
                    case JobGenerationStateEnum.Generated:
                        return Properties.Resources.Tick_24x24;
                    case JobGenerationStateEnum.Generating:
                        return Properties.Resources._285;
                    case JobGenerationStateEnum.Pending:
                        return Properties.Resources.Tick_Yellow_24x24;
                    case JobGenerationStateEnum.NoInstructions:
                        return Properties.Resources.TickDisabled_24x24;
                    default:
                        return Properties.Resources.Tick_Yellow_24x24;
                }
            }
        }

        /// <summary>
        /// The members take the values 0 to 4 in the order listed, so moving Generating changes the
        /// default state.
        /// </summary>
        public enum JobGenerationStateEnum
        {
            Generating,
            Generated,
            Pending,
            Errored,
            NoInstructions
        }
    }
}
