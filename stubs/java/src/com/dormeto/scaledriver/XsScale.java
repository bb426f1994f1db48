// Stand-in: the vendor's Java scale driver is not available; this plain version holds what the C# proxies call.
// An XS scale stand-in: it keeps a 128x32 one-bit display (rows of whole 32-bit words, as GDI+ needs), takes key strokes and the service
// switch, and answers the driver's instructions from that state.
package com.dormeto.scaledriver;

import com.dormeto.mxi.ws.router.Batch;
import com.dormeto.mxi.ws.router.Instruction;
import com.dormeto.mxi.ws.router.Response;
import com.dormeto.mxi.ws.router.ResponseBatch;
import java.awt.Font;
import java.awt.Graphics2D;
import java.awt.image.BufferedImage;

class XsScale implements IScaleDriver {
    static final int WIDTH = 128, HEIGHT = 32;
    private final String host, port;
    private final DriverType type;
    private boolean open, service;
    private String lastKey = "";

    static {
        // The display is drawn off screen; the host process may own the X display.
        System.setProperty("java.awt.headless", "true");
    }

    XsScale(String host, String port, DriverType type) {
        this.host = host;
        this.port = port;
        this.type = type;
    }

    public synchronized void open() { open = true; }
    public synchronized boolean isOpen() { return open; }
    public synchronized void close() { open = false; }
    public String getScaleVersion() { return "XS stand-in 1.0"; }
    public String getScaleType() { return MachineType.XS.name(); }

    public ResponseBatch sendAndReceive(Instruction instruction) {
        return sendAndReceive(instruction, new CommandState());
    }

    public ResponseBatch sendAndReceive(Instruction instruction, CommandState state) {
        send(instruction, state);
        return receive(state);
    }

    public synchronized void send(Instruction instruction, CommandState state) {
        if (!open) throw new IllegalStateException("Driver for " + host + ":" + port + " is not open");
        String table = instruction.getMetadata().getString("TABLE_ID");
        String action = instruction.getMetadata().getString("ACTION_ID");
        ResponseBatch reply = new ResponseBatch();
        reply.getMetadata().set("TABLE_ID", table);
        reply.getMetadata().set("ACTION_ID", action);
        String error = null;
        String key = table + "/" + action;
        if (key.equals("DISPLAY_BITMAP/READ")) {
            Response r = new Response();
            r.getPayload().set("width", Integer.toString(WIDTH));
            r.getPayload().set("height", Integer.toString(HEIGHT));
            r.getPayload().set("value", render());
            reply.addRecord(r);
        } else if (key.equals("KEYSTROKE/WRITE")) {
            String scanCode = instruction.getPayload().getString("scanCode");
            String keyState = instruction.getPayload().getString("keyState");
            if (scanCode == null) error = "scanCode missing";
            else if ("PRESSED".equals(keyState)) lastKey = scanCode;
        } else if (key.equals("ACTION_SERVICE_SWITCH/WRITE")) {
            if (type != DriverType.ServicePort) error = "service switch needs the service port";
            else service = "ON".equals(instruction.getPayload().getString("value"));
        } else {
            error = "unsupported instruction " + key;
        }
        reply.getMetadata().set("ERROR_CODE", error == null ? "0" : "1");
        if (error != null) reply.getMetadata().set("ERROR_DESCRIPTION", error);
        state.reply = reply;
    }

    public ResponseBatch receive(CommandState state) {
        ResponseBatch reply = state.reply;
        state.reply = null;
        return reply;
    }

    /** True for a reply without error; otherwise throws with the scale's description. */
    public boolean checkResponseOk(Batch batch) {
        if ("0".equals(batch.getMetadata().getString("ERROR_CODE"))) return true;
        throw new IllegalStateException(batch.getMetadata().getString("ERROR_DESCRIPTION"));
    }

    /** The display as hex, one bit a pixel, rows padded to whole bytes, set bits dark. */
    private String render() {
        BufferedImage image = new BufferedImage(WIDTH, HEIGHT, BufferedImage.TYPE_BYTE_BINARY);
        Graphics2D g = image.createGraphics();
        g.setFont(new Font(Font.MONOSPACED, Font.PLAIN, 12));
        g.drawString(service ? "SERVICE" : "XS READY", 2, 13);
        g.drawString("KEY " + lastKey, 2, 28);
        g.dispose();
        int stride = (WIDTH + 7) / 8;
        StringBuilder hex = new StringBuilder();
        for (int y = 0; y < HEIGHT; y++)
            for (int b = 0; b < stride; b++) {
                int bits = 0;
                for (int i = 0; i < 8; i++) {
                    int x = b * 8 + i;
                    if (x < WIDTH && (image.getRGB(x, y) & 0xFFFFFF) != 0) bits |= 0x80 >> i;
                }
                hex.append(String.format("%02X", bits));
            }
        return hex.toString();
    }
}
