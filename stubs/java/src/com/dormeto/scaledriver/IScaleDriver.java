// Stand-in: the vendor's Java scale driver is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaledriver;

import com.dormeto.mxi.ws.router.Batch;
import com.dormeto.mxi.ws.router.Instruction;
import com.dormeto.mxi.ws.router.ResponseBatch;

public interface IScaleDriver extends java.io.Closeable {
    void open();
    boolean isOpen();
    ResponseBatch sendAndReceive(Instruction instruction);
    ResponseBatch sendAndReceive(Instruction instruction, CommandState state);
    void send(Instruction instruction, CommandState state);
    ResponseBatch receive(CommandState state);
    boolean checkResponseOk(Batch batch);
    String getScaleVersion();
    String getScaleType();
    void close();
}
