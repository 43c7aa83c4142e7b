# Stand-in for the ECU device: a simulator on a pseudo-terminal speaking the unit's serial frames and its bootloader's packets.
"""ECU simulator (Python 3 standard library only).

Normal mode (19200 baud): memory of 128 banks x 256 bytes.
  A6 b a      b < 128: queue mem[b][a]; b >= 128: read one more byte v, store mem[b-128][a] = v
  59          send what is queued followed by A6 (nothing when nothing is queued)
  other byte  a command, answered with one byte (the command itself) queued with the frame's
              data; a command alone (no 59 within 50 ms) gets its byte at once.
              44 (restart) and 37 (reboot) restart the unit: with the bootloader flag
              (bank 51 address 255) at 255 it comes back in bootloader mode.
Bootloader mode (38400 baud): packets STX(0F) len payload checksum, see stubs/PICbootloader.
Bytes sent at another speed than the mode's are lost, as on a real line.
Control: one text line per request on 127.0.0.1 (port in <state>/control):
  get B A [N] | set B A XX.. | bget ADDR [N] | bset ADDR XX.. | mode [normal|boot] | stop
"""
import argparse
import os
import selectors
import signal
import socket
import sys
import termios
import time
import tty
import xml.sax.saxutils as xmlesc
import re

STF, NSTF = 0xA6, 0x59
RESTART_COMMANDS = (0x44, 0x37)
BOOT_STX = 0x0F
SPEED = {"normal": termios.B19200, "boot": termios.B38400}


def log(state, text):
    with open(os.path.join(state, "ecu.log"), "a") as f:
        f.write(time.strftime("%H:%M:%S ") + text + "\n")


# ---------------------------------------------------------------- data file
def load_data(path, unit):
    """Reads the data file: sections [common] and [<unit>], lines `bank addr values...`."""
    mem = [bytearray(256) for _ in range(128)]
    devid = 0
    section = None
    with open(path, encoding="utf-8") as f:
        for lineno, raw in enumerate(f, 1):
            line = strip_comment(raw)
            if not line:
                continue
            if line.startswith("["):
                section = line.strip("[]").strip()
                continue
            if section not in ("common", unit):
                continue
            head, _, rest = line.partition(" ")
            if head == "devid":
                devid = int(rest.strip(), 0)
                continue
            bank, addr, values = parse_line(line, lineno)
            for v in values:
                mem[bank][addr] = v
                addr += 1
    return mem, devid


def strip_comment(raw):
    out, quoted = [], False
    for ch in raw:
        if ch == '"':
            quoted = not quoted
        if ch == "#" and not quoted:
            break
        out.append(ch)
    return "".join(out).strip()


def parse_line(line, lineno):
    m = re.match(r'\s*(\S+)\s+(\S+)\s*(.*)$', line)
    if not m:
        raise ValueError("line %d: expected `bank addr values`" % lineno)
    bank, addr, rest = int(m.group(1), 0), int(m.group(2), 0), m.group(3)
    values = []
    for tok in re.findall(r'"[^"]*"|\S+', rest):
        if tok.startswith('"'):
            values += tok[1:-1].encode("cp1252")
        elif "*" in tok:                       # v*n: n times v;  a:b*n: n values from a to b
            what, n = tok.split("*")
            n = int(n, 0)
            if ":" in what:
                a, b = (int(x, 0) for x in what.split(":"))
                values += [round(a + (b - a) * i / max(n - 1, 1)) for i in range(n)]
            else:
                values += [int(what, 0)] * n
        else:
            values.append(int(tok, 0))
    if bank > 127 or addr + len(values) > 256 or any(not 0 <= v <= 255 for v in values):
        raise ValueError("line %d: outside memory or not a byte" % lineno)
    return bank, addr, values


# ---------------------------------------------------------------- registry (Mono's file store)
def registry_file():
    root = os.environ.get("MONO_REGISTRY_PATH") or "/etc/mono/registry"
    return os.path.join(root, "LocalMachine", "hardware", "devicemap", "serialcomm", "values.xml")


def registry_values(path):
    if not os.path.exists(path):
        return []
    text = open(path, encoding="utf-8").read()
    return [(xmlesc.unescape(n, {"&quot;": '"'}), t, xmlesc.unescape(v))
            for n, t, v in re.findall(r'<value name="([^"]*)"\s*type="([^"]*)">([^<]*)</value>', text)]


def registry_write(path, values):
    os.makedirs(os.path.dirname(path), exist_ok=True)
    with open(path, "w", encoding="utf-8") as f:
        f.write("<values>\n")
        for n, t, v in values:
            f.write('<value name=%s\ntype="%s">%s</value>\n' % (xmlesc.quoteattr(n), t, xmlesc.escape(v)))
        f.write("</values>\n")


def registry_set(name, value):
    path = registry_file()
    values = [x for x in registry_values(path) if x[0] != name]
    if value is not None:
        values.append((name, "string", value))
    registry_write(path, values)


# ---------------------------------------------------------------- the unit
class Bootloader:
    """The unit's flash (64 KB), user ID, configuration, device ID and EEPROM (1 KB)."""
    WRITE_BLOCK, ERASE_BLOCK = 8, 64

    def __init__(self, devid):
        self.regions = [  # (start, bytearray, writable)
            (0x000000, bytearray(b"\xff" * 0x10000), True),
            (0x200000, bytearray(b"\xff" * 16), True),
            (0x300000, bytearray(b"\xff" * 16), True),
            (0x3FFFFE, bytearray([devid & 0xFF, devid >> 8 & 0xFF]), False),
            (0xF00000, bytearray(b"\xff" * 0x400), True),
        ]

    def area(self, addr, n):
        for start, buf, writable in self.regions:
            if start <= addr and addr + n <= start + len(buf):
                return buf, addr - start, writable, start
        return None

    def read(self, addr, n):
        a = self.area(addr, n)
        return None if a is None else bytes(a[0][a[1]:a[1] + n])

    def write(self, addr, data, force=False):
        a = self.area(addr, len(data))
        if a is None or not (a[2] or force):
            return False
        a[0][a[1]:a[1] + len(data)] = data
        return True

    def handle(self, p):
        """One request payload -> (answer payload, leave bootloader)."""
        refused = (bytes([0xFF, p[0] if p else 0]), False)
        if not p:
            return refused
        cmd = p[0]
        if cmd == 0:
            return bytes([0, 2, 1, 4]), False
        if cmd == 8:
            return bytes([8]), True
        if len(p) < 5:
            return refused
        count, addr = p[1], p[2] | p[3] << 8 | p[4] << 16
        data = p[5:]
        if cmd in (1, 4, 6):                      # reads: program, EEPROM, configuration
            base = {1: 0, 4: 0xF00000, 6: 0}[cmd]
            if cmd == 6 and addr < 0x300000:
                return refused
            got = self.read(base + addr, count)
            return (refused if got is None else (bytes(p[:5]) + got, False))
        if cmd in (2, 5, 7):                      # writes: program (in write blocks), EEPROM, configuration
            size = count * (self.WRITE_BLOCK if cmd == 2 else 1)
            base = 0xF00000 if cmd == 5 else 0
            if len(data) != size or (cmd == 7 and addr < 0x300000) or not self.write(base + addr, data):
                return refused
            return bytes([cmd]), False
        if cmd == 3:                              # erase count blocks from the block holding addr
            a = self.area(addr, 1)
            if a is None or not a[2]:
                return refused
            buf, off = a[0], a[1]
            off -= off % self.ERASE_BLOCK
            end = min(len(buf), off + count * self.ERASE_BLOCK)
            buf[off:end] = b"\xff" * (end - off)
            return bytes([3]), False
        return refused


class Ecu:
    def __init__(self, mem, devid, state):
        self.mem, self.state = mem, state
        self.boot = Bootloader(devid)
        self.mode = "normal"
        self.reset_parser()

    def reset_parser(self):
        self.pending = []        # bytes of an A6 frame in progress
        self.queue = bytearray()  # answers waiting for 59
        self.lone_command = None  # (deadline, restart) of a command not followed by 59
        self.restart_at_flush = False
        self.packet = bytearray()
        self.packet_time = 0.0

    def set_mode(self, mode):
        if mode != self.mode:
            log(self.state, "mode " + mode)
        self.mode = mode
        self.reset_parser()

    def restart(self):
        flag = self.mem[51][255]
        log(self.state, "restart (bootloader flag %d)" % flag)
        self.set_mode("boot" if flag == 255 else "normal")

    def receive(self, data, now):
        """Bytes from the line -> bytes to send back."""
        out = bytearray()
        if self.mode == "boot":
            if self.packet and now - self.packet_time > 0.2:
                self.packet.clear()
            self.packet_time = now
            for b in data:
                out += self.boot_byte(b)
            return bytes(out)
        for b in data:
            if self.lone_command:         # more bytes came: the command belongs to this frame
                restart = self.lone_command[1]
                self.lone_command = None
                if restart:
                    self.restart_at_flush = True
            if self.pending:
                self.pending.append(b)
                p = self.pending
                if len(p) == 3 and p[1] < 128:
                    self.queue.append(self.mem[p[1]][p[2]])
                    self.pending = []
                elif len(p) == 4:
                    self.mem[p[1] - 128][p[2]] = p[3]
                    self.pending = []
            elif b == STF:
                self.pending = [b]
            elif b == NSTF:
                if self.queue:
                    out += self.queue + bytes([STF])
                    self.queue = bytearray()
                if self.restart_at_flush:
                    self.restart_at_flush = False
                    self.restart()
                    return bytes(out)
            else:
                if not self.queue:
                    self.lone_command = (now + 0.05, b in RESTART_COMMANDS)
                elif b in RESTART_COMMANDS:
                    self.restart_at_flush = True
                self.queue.append(b)
        return bytes(out)

    def tick(self, now):
        """A command alone on the line is answered after 50 ms of silence."""
        if self.lone_command and now >= self.lone_command[0]:
            restart = self.lone_command[1]
            self.lone_command = None
            out = bytes(self.queue)
            self.queue = bytearray()
            if restart:
                self.restart()
            return out
        return b""

    def boot_byte(self, b):
        p = self.packet
        if not p and b != BOOT_STX:
            return b""
        p.append(b)
        if len(p) < 2 or len(p) < p[1] + 3:
            return b""
        payload = bytes(p[2:-1])
        ok = sum(p[1:]) & 0xFF == 0
        self.packet = bytearray()
        if not ok:
            return b""
        answer, leave = self.boot.handle(payload)
        frame = bytes([BOOT_STX, len(answer)]) + answer
        frame += bytes([(-sum(frame[1:])) & 0xFF])
        if leave:
            self.mem[51][255] = 0
            self.set_mode("normal")
        return frame

    # control requests
    def control(self, line):
        w = line.split()
        if not w:
            return "error empty request"
        cmd, args = w[0], w[1:]
        try:
            if cmd == "get":
                b, a = int(args[0], 0), int(args[1], 0)
                n = int(args[2], 0) if len(args) > 2 else 1
                if not (0 <= b < 128 and 0 <= a and a + n <= 256):
                    return "error outside memory"
                return "ok " + " ".join("%02X" % v for v in self.mem[b][a:a + n])
            if cmd == "set":
                b, a = int(args[0], 0), int(args[1], 0)
                vals = bytes(int(x, 16) for x in args[2:])
                if not (0 <= b < 128 and 0 <= a and a + len(vals) <= 256):
                    return "error outside memory"
                self.mem[b][a:a + len(vals)] = vals
                return "ok"
            if cmd == "bget":
                got = self.boot.read(int(args[0], 0), int(args[1], 0) if len(args) > 1 else 1)
                return "error outside memory" if got is None else "ok " + " ".join("%02X" % v for v in got)
            if cmd == "bset":
                ok = self.boot.write(int(args[0], 0), bytes(int(x, 16) for x in args[1:]), force=True)
                return "ok" if ok else "error outside memory"
            if cmd == "mode":
                if args:
                    if args[0] not in SPEED:
                        return "error mode is normal or boot"
                    self.set_mode(args[0])
                return "ok " + self.mode
        except (IndexError, ValueError) as e:
            return "error " + str(e)
        return "error unknown request"


# ---------------------------------------------------------------- main loop
def main():
    ap = argparse.ArgumentParser(description=__doc__, formatter_class=argparse.RawDescriptionHelpFormatter)
    ap.add_argument("--state", required=True, help="folder for pid, control port, pty name and log")
    ap.add_argument("--com", type=int, default=7, help="port number: link COM<n>, registry value COM<n>")
    ap.add_argument("--dir", default=".", help="the program's working folder, where the COM<n> link goes")
    ap.add_argument("--unit", default="imp8", choices=("imp8", "imp6"))
    ap.add_argument("--data", default=os.path.join(os.path.dirname(os.path.abspath(__file__)), "units.mem"))
    ap.add_argument("--control", type=int, default=0, help="control port on 127.0.0.1 (0: any free port)")
    opt = ap.parse_args()

    mem, devid = load_data(opt.data, opt.unit)
    ecu = Ecu(mem, devid, opt.state)

    master, slave = os.openpty()
    tty.setraw(slave)
    attrs = termios.tcgetattr(slave)
    attrs[4] = attrs[5] = termios.B19200
    termios.tcsetattr(slave, termios.TCSANOW, attrs)
    os.set_blocking(master, False)
    pts = os.ttyname(slave)

    link = os.path.join(os.path.abspath(opt.dir), "COM%d" % opt.com)
    if os.path.islink(link):
        os.unlink(link)
    os.symlink(pts, link)
    reg_name = "\\Device\\Serial%d" % (opt.com - 1)
    registry_set(reg_name, "COM%d" % opt.com)

    server = socket.socket()
    server.setsockopt(socket.SOL_SOCKET, socket.SO_REUSEADDR, 1)
    server.bind(("127.0.0.1", opt.control))
    server.listen(4)

    def cleanup(*_):
        try:
            if os.path.islink(link) and os.readlink(link) == pts:
                os.unlink(link)
            registry_set(reg_name, None)
            for name in ("pid", "control", "pty", "link"):
                if os.path.exists(os.path.join(opt.state, name)):
                    os.unlink(os.path.join(opt.state, name))
        finally:
            log(opt.state, "stopped")
            os._exit(0)

    signal.signal(signal.SIGTERM, cleanup)
    signal.signal(signal.SIGINT, cleanup)

    for name, value in (("pty", pts), ("link", link), ("pid", str(os.getpid()))):
        open(os.path.join(opt.state, name), "w").write(value + "\n")
    open(os.path.join(opt.state, "control"), "w").write("%d\n" % server.getsockname()[1])
    log(opt.state, "started %s on %s as %s (%s), control port %d"
        % (opt.unit, pts, link, reg_name, server.getsockname()[1]))

    sel = selectors.DefaultSelector()
    sel.register(master, selectors.EVENT_READ, "line")
    sel.register(server, selectors.EVENT_READ, "server")
    buffers = {}

    def send(data):
        if data:
            try:
                os.write(master, data)
            except BlockingIOError:
                log(opt.state, "line full, %d bytes lost" % len(data))

    while True:
        for key, _ in sel.select(timeout=0.01):
            now = time.monotonic()
            if key.data == "line":
                try:
                    data = os.read(master, 4096)
                except (BlockingIOError, OSError):
                    continue
                speed = termios.tcgetattr(slave)[5]
                if speed != SPEED[ecu.mode]:
                    log(opt.state, "%d bytes lost: line speed is not the %s mode's" % (len(data), ecu.mode))
                    continue
                send(ecu.receive(data, now))
            elif key.data == "server":
                conn, _ = server.accept()
                conn.setblocking(False)
                buffers[conn] = b""
                sel.register(conn, selectors.EVENT_READ, "client")
            else:
                conn = key.fileobj
                try:
                    chunk = conn.recv(4096)
                except (BlockingIOError, ConnectionError):
                    chunk = b""
                if not chunk:
                    sel.unregister(conn)
                    conn.close()
                    buffers.pop(conn, None)
                    continue
                buffers[conn] += chunk
                while b"\n" in buffers[conn]:
                    line, buffers[conn] = buffers[conn].split(b"\n", 1)
                    text = line.decode("ascii", "replace").strip()
                    if text == "stop":
                        conn.sendall(b"ok\n")
                        cleanup()
                    conn.setblocking(True)
                    conn.sendall((ecu.control(text) + "\n").encode())
                    conn.setblocking(False)
        send(ecu.tick(time.monotonic()))


if __name__ == "__main__":
    main()
