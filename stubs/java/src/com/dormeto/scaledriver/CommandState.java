// Stand-in: the vendor's Java scale driver is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaledriver;

import com.dormeto.mxi.ws.router.ResponseBatch;

/** Carries a command between send and receive: the reply waits here until it is received. */
public class CommandState {
    ResponseBatch reply;
}
