// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

import com.dormeto.scaleupgrader.importexport.InfoXml;
import java.util.Date;

public interface ITask {
    enum TASK_STATE {
        Unknown, Initial, Queued, Processing, Waiting, CompleteOk, CompleteWarning, CompleteError, Cancelled;

        public boolean isEqual(Object other) { return this == other; }

        public int getOrdinal() { return ordinal(); }

        public boolean isFinal() { return ordinal() >= CompleteOk.ordinal(); }
    }

    String getName();
    TASK_STATE getState();
    String getAdditionalInfo();
    int getProgressDurationEstimate();
    int getProgressPercentComplete();
    String getOverallErrorCode();
    Date getStartTime();
    InfoXml getAdditionalInfoXml();
    InfoXml getErrorInfoXml();
    TaskParameters getParameters();
    String getErrorInfo();
    boolean validate();
}
