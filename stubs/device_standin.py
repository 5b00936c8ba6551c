#!/usr/bin/env python3
"""Stand-in for the CFLink hardware that System Commander finds and configures: not a firmware, only what the
program sends and parses. Two networks answer CFLink frames (F2, id, F3, command, F4, data, F5 F5):
  --bridge IP  a LAN Bridge (ID 02) with, on its CFLink bus, a MOD4 (04: IO8, RY4, LRY8, HRY2), a DIN-MOD4
               (03: NRY2, SSRY4, COM4, IR8), a CF Mini (05), an IR Blaster (06) and an SW16 (07);
  --solo IP    a CF Solo (08) on its own.
Each takes UDP on --port at its address (a broadcast reaches both) and TCP on the same port; the bridge's bus is
also on a pseudo-terminal linked as --serial-link. Replies are "R" + module + command, errors "R...ERR" with
"code:detail" (001 unknown command, 002 bad data, 004 no such module or port). What the program writes (IDs,
settings, slots, ports, targets, rule/IR/schedule images) is kept in memory and read back from there.
--share-id gives the SW16 the IR Blaster's ID, for the device conflict dialog; --no-app ID leaves that device without
its application firmware (it answers "model:App_Err" until a firmware upload), for the fixed-mode update.
Start it with stubs/device_standin.sh, which gives it a network namespace of its own (see README).
"""
import argparse, datetime, os, re, selectors, signal, socket, sys, threading, tty

FRAME = re.compile(rb"\xF2(.)\xF3(.*?)\xF4(.*?)\xF5\xF5", re.S)
UNITS = {"MOD-IO8": ("IO", 8), "MOD-RY4": ("RLY", 4), "MOD-LRY8": ("RLY", 8), "MOD-HRY2": ("RLY", 2),
         "MOD-NRY2": ("RLY", 2), "MOD-SSRY4": ("RLY", 4), "MOD-COM4": ("COM", 4), "MOD-IR8": ("IR", 8)}
PORT = {"IO": dict(mode="D", thres="0", pos="0", value="0"), "RLY": dict(pos="0", state="0"),
        "COM": dict(spec="232:9600:8:N:1:0"), "IR": {}}
NET = {"IP4": "ip", "SNM": "subnet", "GTW": "gw", "DNS": "dns", "DHC": "dhcp", "UDB": "udb"}
MEMORY = {"RLR", "RLW", "RLD", "RRR", "RRW", "RRD", "SCR", "SCW", "SCD", "IRR", "IRW", "IRC", "IRD"}


class Unit:
    """Ports answering to one selector: "M1".."M4" for a module in a MOD4, "" for a device's own ports."""
    def __init__(self, kind, count):
        self.ports = {"P%02d" % i: dict(PORT[kind]) for i in range(1, count + 1)}
        self.cfg = "1:1:0"  # I/O reporting: enabled, report on change, interval in tenths


def split_sel(data):
    """"M1|P01:1|P02:0" gives ("M1", ["P01:1", "P02:0"]); a device's own ports come without the selector."""
    parts = data.split("|")
    sel = parts[0] if re.fullmatch(r"M\d", parts[0]) else ""
    return sel, [p for p in parts[1 if sel else 0:] if p]


def ir_files(lines):
    """(device ID, [function IDs]) for each file in an IR memory image (page lines as CFIRXBuilder writes them)."""
    img = bytearray()
    for line in (l for l in lines if len(l) == 520):
        addr = int.from_bytes(bytes.fromhex(line[:8]), "little")
        img.extend(b"\xff" * max(0, addr + 256 - len(img)))
        img[addr:addr + 256] = bytes.fromhex(line[8:])
    files = []
    for v in range(0x100, 0x500, 8):
        if len(img) < v + 8 or b"\xff" * 4 in (img[v:v + 4], img[v + 4:v + 8]):
            break
        entry = img[int.from_bytes(img[v:v + 4], "little"):int.from_bytes(img[v + 4:v + 8], "little") + 1]
        funcs = re.findall(rb"\{(.{10}).*?\}", bytes(entry[256:]), re.S)
        files.append((entry[:10].rstrip(b"\xff").decode("cp1252"),
                      [f.rstrip(b"\xff").decode("cp1252") for f in funcs]))
    return files


class Device:
    def __init__(self, model, mods, cfid, ip=None, cards=(), units=()):
        self.model, self.mod, self.id, self.ip = model, mods.split()[0], cfid, ip
        self.accepts = set(mods.split()) | {"CFX"}
        self.serial, self.app, self.boot = "%s%04d" % (model[:3].upper(), cfid), "1.2.0", "1.0"
        self.mac = "02-CF-00-00-00-%02X" % cfid
        self.cards = list(cards)
        self.units = {(sel, kind): Unit(kind, n) for sel, kind, n in units}
        for card in self.cards:
            if card.split(":")[1] in UNITS:
                kind, n = UNITS[card.split(":")[1]]
                self.units[(card.split(":")[0], kind)] = Unit(kind, n)
        gw = ip.rsplit(".", 1)[0] + ".1" if ip else "0.0.0.0"
        self.net = dict(ip=ip, subnet="255.255.255.0", gw=gw, dns=gw, dhcp="0", udb="0")
        self.spc = "232:115200:8:N:1:0"
        self.tme = [0.0, "16", "0", "1"]  # clock offset in seconds, time zone code, NTP sync, NTP server
        self.tgt = {}
        self.slots = {n: "OFF" for n in range(11, 21)}
        self.subs = {n: "0" for n in [2] + list(range(11, 21))}
        self.sls = {n: "0" for n in range(11, 21)}
        self.leds = {"P%02d" % i: "X:0" for i in range(1, 17)}
        self.bkl = {"P%02d" % i: "X:0" for i in range(1, 5)}
        self.switches = {"P%02d" % i: "0" for i in range(1, 17)}
        self.mem = {"RL": [], "RR": [], "SC": [], "IR": []}
        self.cursor, self.done, self.send, self.image, self.no_app = {}, None, None, [], False

    def handle(self, cmd, data, addressed, send):
        prefix, mod, name = cmd[:1], cmd[1:4], cmd[4:]
        if prefix not in ("Q", "C", "T") or (mod not in self.accepts and not addressed):
            return
        self.send = send
        if self.no_app and name != "LDR":
            return self.reply(mod, "LDR", ":".join([self.model, "App_Err"] + ([self.app, self.ip, self.mac] if self.ip else [])))
        if name in MEMORY and not (name == "IRD" and prefix == "Q"):
            fn = self._mem
        else:
            fn = getattr(self, "_" + ("NET" if name in NET else "IRF" if name == "IRD" else name), None)
        try:
            if mod not in self.accepts or fn is None:
                raise NotImplementedError
            out = fn(prefix, mod, name, data)
        except NotImplementedError:
            out = [("ERR", "001:Unknown command " + cmd)]
        except LookupError:
            out = [("ERR", "004:No such module or port for " + cmd)]
        except Exception:
            out = [("ERR", "002:Invalid data for " + cmd)]
        if out is None or (not addressed and out and out[0][0] == "ERR"):
            return
        for rname, rdata in ([(name, out)] if isinstance(out, str) else out):
            self.reply(self.mod if rname == "WHO" else mod, rname, rdata)

    def reply(self, mod, name, data):
        self.send(self.id, "R" + mod + name, data)

    def later(self, seconds, fn):
        t = threading.Timer(seconds, fn)
        t.daemon = True
        t.start()
        return t

    def unit(self, sel, kind):
        return self.units[(sel, kind)]

    def listing(self, sel, kind, fields):
        """The selector ("MM" for a device's own ports), then one "port:field:..." entry per port, "|" between."""
        u = self.unit(sel, kind)
        return "|".join([sel or "MM"] + [":".join([k] + [p[f] for f in fields]) for k, p in u.ports.items()])

    def store(self, prefix, data, kind, field):
        """Keeps the "port:value" entries of a C command in field; answers with the listing of that field."""
        sel, entries = split_sel(data)
        for e in entries if prefix == "C" else []:
            port, _, value = e.partition(":")
            self.unit(sel, kind).ports[port][field] = value
        return self.listing(sel, kind, [field])

    # identity ------------------------------------------------------------------------------------------------
    def _WHO(self, prefix, mod, name, data):
        ident = [self.model, self.serial, self.app, self.boot] + ([self.ip, self.mac] if self.ip else [])
        return ",".join([":".join(ident)] + self.cards)

    def _DID(self, prefix, mod, name, data):
        new, _, serial = data.partition(":")
        if prefix == "C":
            if serial and serial != self.serial:
                return None
            if not 0 < int(new, 16) < 0xFF:
                raise ValueError
            self.id = int(new, 16)
        return "%02X:%s" % (self.id, self.serial)

    def _RST(self, prefix, mod, name, data):
        return None

    # device settings -----------------------------------------------------------------------------------------
    def _CFG(self, prefix, mod, name, data):
        if mod == "IOX":
            f = data.split(":")
            sel = f.pop(0) if re.fullmatch(r"M\d", f[0]) else ""
            u = self.unit(sel, "IO")
            if prefix == "C":
                u.cfg = ":".join(f)
            return (sel or "MM") + ":" + u.cfg
        if mod not in ("LAN", "SOL"):
            raise NotImplementedError
        n = self.net
        return ":".join([n["ip"], n["subnet"], n["gw"], n["dns"], n["dhcp"]]
                        + ([self.spc, n["udb"]] if mod == "LAN" else []))

    def _NET(self, prefix, mod, name, data):
        if prefix == "C":
            self.net[NET[name]] = data
        return self.net[NET[name]]

    def _SPC(self, prefix, mod, name, data):
        if mod == "COM":
            return self.store(prefix, data, "COM", "spec")
        if prefix == "C":  # "OFF" alone keeps the rest of the settings
            self.spc = data if ":" in data else data + self.spc[self.spc.index(":"):]
        return self.spc

    def _TME(self, prefix, mod, name, data):
        if prefix == "C":  # year:month:day:weekday:hour:minute:second:zone:NTP sync:NTP server
            f = data.split(":")
            t = datetime.datetime(*[int(x) for x in f[0:3] + f[4:7]])
            self.tme = [(t - datetime.datetime.now()).total_seconds()] + f[7:10]
        t = datetime.datetime.now() + datetime.timedelta(seconds=self.tme[0])
        # The reply has one field more than the set command, before the NTP fields; the program skips it.
        return "%s:%d:%s:%s:0:%s:%s" % (t.strftime("%Y:%m:%d"), t.isoweekday() % 7 + 1, t.strftime("%H:%M:%S"),
                                        self.tme[1], self.tme[2], self.tme[3])

    def _TGT(self, prefix, mod, name, data):
        if prefix == "C":
            self.tgt[mod] = data
        return self.tgt.get(mod, "XX:XX:XX:XX:XX")

    # LAN Bridge slots, subscriptions, startup commands -------------------------------------------------------
    def _SLT(self, prefix, mod, name, data):
        n, _, rest = data.partition(":")
        if prefix == "C":  # SLT "n:S|C:...", SLU "n:U|B:...", SLO "n"
            self.slots[int(n)] = {"SLT": "TCP:", "SLU": "UDP:", "SLO": "OFF"}[name] + rest
        return [("SLT", "%s:%s" % (n, self.slots[int(n)]))]
    _SLU = _SLO = _SLT

    def _SUB(self, prefix, mod, name, data):
        n, _, rest = data.partition(":")
        if prefix == "C":
            self.subs[int(n)] = rest
        return "%s:%s" % (n, "OFF" if self.subs[int(n)] in ("", "0") else self.subs[int(n)])

    def _SLS(self, prefix, mod, name, data):
        n, _, rest = data.partition(":")
        if prefix == "C":  # SLS "n:delay:command", SLD "n"
            self.sls[int(n)] = rest if name == "SLS" else "0"
        return [("SLS", "%s:%s" % (n, self.sls[int(n)]))]
    _SLD = _SLS

    # ports: I/O, relays, COM, IR, switches -------------------------------------------------------------------
    def _PRT(self, prefix, mod, name, data):
        sel, entries = split_sel(data)
        u = self.unit(sel, "IO")
        for e in entries if prefix == "C" else []:  # port:mode:min change in tenths:output state
            f = e.split(":") + ["0"]
            u.ports[f[0]].update(mode=f[1], thres=str(round(float(f[2] or 0))), pos=f[3] or "0")
        return self.listing(sel, "IO", ["mode", "thres", "pos"])

    def _STA(self, prefix, mod, name, data):
        if mod == "SWX":
            return "|".join(k + ":" + v for k, v in self.switches.items())
        sel = split_sel(data)[0]
        return self.listing(sel, "RLY", ["state"]) if mod == "RLY" else self.listing(sel, "IO", ["mode", "value"])

    def _POS(self, prefix, mod, name, data):
        return self.store(prefix, data, "RLY", "pos")

    def _SET(self, prefix, mod, name, data):
        """port:0, port:1, port:T (toggle) or port:P:tenths (pulse); answered with the state list."""
        sel, entries = split_sel(data)
        kind, key = ("RLY", "state") if mod == "RLY" else ("IO", "value")
        u = self.unit(sel, kind)
        for e in entries:
            f = e.split(":")
            port = u.ports[f[0]]
            port[key] = {"T": "0" if port[key] == "1" else "1", "P": "1"}.get(f[1], f[1])
            if f[1] == "P":
                self.later(float(f[2]) / 10, lambda p=port: (p.update({key: "0"}),
                                                             self.reply(mod, "STA", self._STA("Q", mod, "STA", sel))))
        return [("STA", self._STA("Q", mod, "STA", sel))]

    def _LED(self, prefix, mod, name, data):
        """port:1|0|T, port:P:tenths, port:B:min:max:on:off[:count], port:D:..., port:R:level:time."""
        leds = self.leds if name == "LED" else self.bkl
        if prefix == "T":
            f = data.split(":")
            on = leds[f[0]] != "X:0"
            leds[f[0]] = {"1": "X:1", "0": "X:0", "T": "X:0" if on else "X:1", "P": "P:1"}.get(f[1]) or \
                {"B": "B:", "D": "D:", "R": "R:"}[f[1]] + f[3 if f[1] != "R" else 2]
            if f[1] == "P":
                self.later(float(f[2]) / 10, lambda: (leds.update({f[0]: "X:0"}),
                                                      self.reply(mod, name, self._LED("Q", mod, name, ""))))
        return "|".join(k + ":" + v for k, v in leds.items())
    _BKL = _LED

    def _SND(self, prefix, mod, name, data):
        if mod == "IRX":
            self.unit(split_sel(data)[0], "IR")
        return None

    def _SPW(self, prefix, mod, name, data):
        self.unit(split_sel(data)[0], "COM")
        return None

    # stored images: rules (RL), IR rules (RR), schedules (SC), IR memory (IR) ----------------------------------
    def _mem(self, prefix, mod, name, data):
        """Read: START gives the line count, each ACK the next line, then END. Write: START clears, END closes,
        any other data is a page line; D (and IRC) clears. Writes are answered ACK."""
        key, op, lines = name[:2], name[2], self.mem[name[:2]]
        if op == "R":
            if data == "START":
                self.cursor[key] = 0
                return str(len(lines))
            i = self.cursor.get(key, len(lines))
            self.cursor[key] = i + 1
            return lines[i] if i < len(lines) else "END"
        if op != "W" or data == "START":
            lines.clear()
        elif data != "END":
            lines.append(data)
        return "ACK"

    def _IRF(self, prefix, mod, name, data):
        """IRD: the device IDs in IR memory; IRF id: that device's function IDs."""
        files = ir_files(self.mem["IR"])
        if name == "IRD":
            return ":".join(f[0] for f in files)
        return ":".join(next((f[1] for f in files if f[0] == data), []))

    # firmware loader -------------------------------------------------------------------------------------------
    def _LDR(self, prefix, mod, name, data):
        if data in ("GOBOOT", "PREP"):
            self.image = []
            return {"GOBOOT": "BOOT_READY", "PREP": "PREP_READY"}[data]
        if self.done:
            self.done.cancel()
        self.image.append(data)
        # With no record for a second the image is complete: the device restarts and says DONE.
        self.done = self.later(1.0, lambda: self.start_app(mod))
        return "RECORD_READY"

    def start_app(self, mod):
        """The new application's version is the first x.y.z in its image: in the records as sent (a line each), or
        in the bytes of Intel HEX records (":" count, address, type, data, checksum), which run on."""
        text = "".join(bytes.fromhex(r[9:-2]).decode("latin-1") if re.fullmatch(r":(?:[0-9A-Fa-f]{2})+", r)
                       else r + "\n" for r in self.image)
        version = re.search(r"\d+\.\d+\.\d+", text)
        self.app, self.no_app = version.group() if version else self.app, False
        self.reply(mod, "LDR", "DONE")


def frame(cfid, cmd, data):
    return b"\xF2" + bytes([cfid]) + b"\xF3" + cmd.encode("latin-1") + b"\xF4" + data.encode("latin-1") + b"\xF5\xF5"


def dispatch(where, devices, raw, send):
    """Hands each frame in raw to the devices it is for; returns the length of raw that was used."""
    used = 0
    for m in FRAME.finditer(raw):
        cfid, cmd, data = m.group(1)[0], m.group(2).decode("latin-1"), m.group(3).decode("latin-1")
        print("%-22s <- %02X %s %s" % (where, cfid, cmd, data), flush=True)

        def logged(i, c, d, where=where):
            print("%-22s -> %02X %s %s" % (where, i, c, d), flush=True)
            send(frame(i, c, d))
        for dev in list(devices):
            if cfid in (dev.id, 0xFF):
                dev.handle(cmd, data, cfid != 0xFF, logged)
        used = m.end()
    return used


def main():
    ap = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    ap.add_argument("--bridge", default="10.207.0.2", help="LAN Bridge address (default 10.207.0.2)")
    ap.add_argument("--solo", default="10.207.0.3", help="CF Solo address (default 10.207.0.3)")
    ap.add_argument("--port", type=int, default=10207, help="UDP and TCP port (default 10207)")
    ap.add_argument("--serial-link", default="COM1", help="symlink made to the bus's pty ('' for none)")
    ap.add_argument("--share-id", action="store_true", help="the SW16 takes the IR Blaster's ID")
    ap.add_argument("--no-app", type=lambda x: int(x, 16), help="ID (hex) of a device without application firmware")
    args = ap.parse_args()

    bus = [Device("LANBridge", "LAN", 0x02, ip=args.bridge),
           Device("MOD4", "MOD IOX RLY COM IRX", 0x04, cards=["M1:MOD-IO8", "M2:MOD-RY4", "M3:MOD-LRY8", "M4:MOD-HRY2"]),
           Device("DIN-MOD4", "MOD IOX RLY COM IRX", 0x03,
                  cards=["M1:MOD-NRY2", "M2:MOD-SSRY4", "M3:MOD-COM4", "M4:MOD-IR8"]),
           Device("CFMini", "MIN IOX RLY IRX", 0x05, units=[("", "IO", 4), ("", "RLY", 4), ("", "IR", 8)]),
           Device("IRBlaster", "IRB", 0x06), Device("SW16", "SWX", 0x07)]
    if args.share_id:
        bus[5].id = bus[4].id
    nets = {args.bridge: bus,
            args.solo: [Device("CFSOLO", "SOL IOX IRX COM", 0x08, ip=args.solo, cards=["S1:CARD-EMPTY", "S2:CARD-EMPTY"],
                               units=[("", "IO", 4), ("", "IR", 6), ("", "COM", 2)])]}

    for d in (d for n in nets.values() for d in n if d.id == args.no_app):
        d.no_app = True
    signal.signal(signal.SIGINT, signal.default_int_handler)  # also when started in the background
    signal.signal(signal.SIGTERM, lambda *_: sys.exit(0))
    sel = selectors.DefaultSelector()

    def udp(ip):
        s = socket.socket(socket.AF_INET, socket.SOCK_DGRAM)
        s.setsockopt(socket.SOL_SOCKET, socket.SO_REUSEADDR, 1)
        s.setsockopt(socket.SOL_SOCKET, socket.SO_BROADCAST, 1)
        s.bind((ip, args.port))
        return s
    own = {ip: udp(ip) for ip in nets}  # unicast to an address, and the replies from it
    for ip, s in own.items():
        sel.register(s, selectors.EVENT_READ, ("udp", [ip]))
        sel.register(socket.create_server((ip, args.port)), selectors.EVENT_READ, ("listen", ip))
    sel.register(udp(""), selectors.EVENT_READ, ("udp", list(nets)))  # broadcasts reach every network
    if args.serial_link:
        master, slave = os.openpty()
        tty.setraw(slave)
        if os.path.lexists(args.serial_link):
            os.remove(args.serial_link)
        os.symlink(os.ttyname(slave), args.serial_link)
        sel.register(master, selectors.EVENT_READ, ("serial", bytearray()))
    for ip, devices in nets.items():
        for d in devices:
            print("%-9s ID %02X  %s via %s" % (d.model, d.id, " ".join(d.cards), ip), flush=True)
    print("UDP and TCP port %d; serial: %s" % (args.port, args.serial_link or "none"), flush=True)

    try:
        while True:
            for key, _ in sel.select():
                kind, extra = key.data[0], key.data[1:]
                if kind == "udp":
                    raw, addr = key.fileobj.recvfrom(65535)
                    for ip in extra[0]:
                        dispatch("udp %s:%d>%s" % (addr + (ip,)), nets[ip], raw, lambda b, ip=ip, addr=addr: own[ip].sendto(b, addr))
                elif kind == "listen":
                    conn, addr = key.fileobj.accept()
                    sel.register(conn, selectors.EVENT_READ, ("tcp", extra[0], bytearray(), "tcp %s:%d" % addr))
                elif kind == "tcp":
                    ip, buf, where = extra
                    try:
                        chunk = key.fileobj.recv(4096)
                    except OSError:
                        chunk = b""
                    if not chunk:
                        sel.unregister(key.fileobj)
                        key.fileobj.close()
                        continue
                    buf += chunk
                    del buf[:dispatch(where, nets[ip], bytes(buf), key.fileobj.sendall)]
                else:
                    buf = extra[0]
                    buf += os.read(key.fileobj, 4096)
                    del buf[:dispatch("serial", bus, bytes(buf), lambda b: os.write(master, b))]
    except KeyboardInterrupt:
        pass
    finally:
        if args.serial_link and os.path.islink(args.serial_link):
            os.remove(args.serial_link)


if __name__ == "__main__":
    main()
