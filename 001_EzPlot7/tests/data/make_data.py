#!/usr/bin/env python3
"""Makes the engine-monitor flight files the EzTrends tries and tests read (run: python3 make_data.py).

Format as 001_EzPlot7/src/EzTrends/Decomp.vb reads it: "$X,...*HH" CRLF header lines up to $L,
then the flights back to back: a flight header (big-endian words) and delta-coded data records.
All files but t960.dat are old protocol (model < 900, one flag byte per record); t960.dat is new protocol
(model 960: two-byte flag words, groups 8-15, five config words, start LAT/LNG in each flight header).

  single.dat   N12345, EDM 700 SW 250 (XOR checksums), 6 cyl; flights 101, 102 (lean find), 103
  single4.dat  N4CYL,  EDM 800 SW 310 (sum checksums), 4 cyl; flights 7, 8 (flight 8 holds one repeat record)
  twin.dat     N760TW, EDM 760 SW 150 (sum checksums), twin 6+6 cyl; flights 21, 22
  t960.dat     N960TW, EDM 960 SW 108 build 480 (XOR checksums), twin 9+9 cyl, LAT/LNG; flights 31, 32 (RE9 hottest)
  damaged.dat  single.dat without its $F line: SelectFile gives "Missing File Header!"
  badrec.dat   single4.dat with one data byte of flight 8 changed: ReadRecord stops at record 20 with
               "Invalid Data Record - Flt #8 Rec #20"
  single.pdb   single.dat wrapped as a Palm database (8 filler bytes after every 4096 bytes from "$U,")
  export.csv   flight 103 as the CSV export writes it (6 quoted lines, column line, rows), en-US culture

Lean find (flight 102, records 40-85): fuel flow falls 0.1 GPH per record from 14.2; the EGTs peak in the order
  E3 (record 52), E1 (56), E6 (60), E2 (64), E4 (68), E5 (72) -> peak order "3,1,6,2,4,5",
  fuel flow 13.0 at the first peak and 11.0 at the last (spread 2.0 GPH).
The twin file has no MAP columns: RMAP sits in group 11, which an old-protocol record cannot carry.
python3 make_data.py --expected DIR also writes DIR/flt<id>.txt, the ReadRecord output (en-US) for every flight.
"""
import datetime
import os
import random
import struct

HERE = os.path.dirname(os.path.abspath(__file__))

# ---------------------------------------------------------------- columns: name -> (lo group, lo bit, hi group, hi bit, scale)
SINGLE = {"E%d" % (i + 1): (0, i, 6, i, 1) for i in range(6)}
SINGLE.update({"C%d" % (i + 1): (1, i, None, None, 1) for i in range(6)})
SINGLE.update({"CLD": (1, 6, None, None, 1), "OILT": (1, 7, None, None, 1), "MARK": (2, 0, None, None, 1),
               "BAT": (2, 4, None, None, 10), "OAT": (2, 5, None, None, 1), "USD": (2, 6, None, None, 10),
               "FF": (2, 7, None, None, 10), "HP": (3, 6, None, None, 1), "MAP": (5, 0, None, None, 10),
               "RPM": (5, 1, 5, 2, 1)})
# output order of init_strings_for_single for these cfg bits (DIF is computed, not stored)
SINGLE_ORDER = ["E1", "E2", "E3", "E4", "E5", "E6", "C1", "C2", "C3", "C4", "C5", "C6", "OILT", "DIF", "CLD", "OAT",
                "BAT", "FF", "USD", "RPM", "MAP", "HP", "MARK"]

TWIN = {}
for i in range(6):
    TWIN["LE%d" % (i + 1)] = (0, i, 6, i, 1)
    TWIN["LC%d" % (i + 1)] = (1, i, None, None, 1)
    TWIN["RE%d" % (i + 1)] = (3, i, 7, i, 1)
    TWIN["RC%d" % (i + 1)] = (4, i, None, None, 1)
TWIN.update({"LCLD": (1, 6, None, None, 1), "LOILT": (1, 7, None, None, 1), "MARK": (2, 0, None, None, 1),
             "BAT": (2, 4, None, None, 10), "OAT": (2, 5, None, None, 1), "LUSD": (2, 6, None, None, 10),
             "LFF": (2, 7, None, None, 10), "RCLD": (4, 6, None, None, 1), "ROILT": (4, 7, None, None, 1),
             "LRPM": (5, 1, 5, 2, 1), "RRPM": (5, 3, 5, 4, 1), "RUSD": (5, 6, None, None, 10),
             "RFF": (5, 7, None, None, 10)})
# init_strings_for_twin order (no MAP: RMAP sits in group 11, which the old protocol cannot carry)
TWIN_ORDER = (["LE%d" % i for i in range(1, 7)] + ["LC%d" % i for i in range(1, 7)] +
              ["LOILT", "LDIF", "LCLD", "LFF", "LUSD", "LRPM"] + ["RE%d" % i for i in range(1, 7)] +
              ["RC%d" % i for i in range(1, 7)] + ["ROILT", "RDIF", "RCLD", "RFF", "RUSD", "RRPM", "OAT", "BAT", "MARK"])

# cfg words: cfg0 bit 0 = DIF/CLD/BAT/MARK, bits 2-7 = E1-E6, bits 11-15 = C1-C5;
#            cfg1 bit 0 = C6, bit 4 = OILT, bit 9 = OAT, bit 10 = RPM+HP, bit 11 = FF+USD, bit 14 = MAP
CFG_SINGLE6 = (0xF8FD, 0x4E11)
CFG_SINGLE4 = (0x783D, 0x0E10)   # E1-E4, C1-C4, no MAP
CFG_TWIN = (0xF8FD, 0x0E11)

# EDM960 (init_strings_for_EDM960): groups 8-15 hold E7-E9, C7-C9, BAT2, the hour meters and LAT/LNG
T960 = {}
for i in range(9):
    T960["LE%d" % (i + 1)] = (0, i, 6, i, 1) if i < 6 else (13, i - 6, 13, i - 2, 1)
    T960["RE%d" % (i + 1)] = (3, i, 7, i, 1) if i < 6 else (14, i - 6, 14, i - 2, 1)
    T960["LC%d" % (i + 1)] = (1, i, None, None, 1) if i < 6 else (15, i - 6, None, None, 1)
    T960["RC%d" % (i + 1)] = (4, i, None, None, 1) if i < 6 else (15, i - 2, None, None, 1)
T960.update({k: TWIN[k] for k in ("LCLD", "LOILT", "RCLD", "ROILT", "LRPM", "RRPM", "BAT", "OAT", "MARK")})
T960.update({"LHRS": (9, 6, 9, 7, 10), "RHRS": (12, 6, 12, 7, 10), "BAT2": (8, 1, None, None, 10),
             "LAT": (10, 7, 10, 2, 1), "LNG": (10, 6, 10, 1, 1)})
T960_ORDER = (["LE%d" % i for i in range(1, 10)] + ["LC%d" % i for i in range(1, 10)] +
              ["LOILT", "LDIF", "LCLD", "LRPM", "LHRS"] + ["RE%d" % i for i in range(1, 10)] +
              ["RC%d" % i for i in range(1, 10)] + ["ROILT", "RDIF", "RCLD", "RRPM", "RHRS", "OAT", "BAT", "BAT2",
                                                    "LAT", "LNG", "MARK"])
# cfg0 bit 0 = DIF/CLD/HRS/BAT/BAT2/MARK, bits 2-10 = E1-E9, bits 11-15 = C1-C5; cfg1 bits 0-3 = C6-C9,
# bit 4 = OILT, bit 9 = OAT, bit 10 = RPM; cfg2, cfg3 = 0 (no HYD/HYD2; no FF, which would bring FF2);
# cfg4 bits 3, 4 = LAT, LNG (with build 472-599 the flight header then carries the start LAT/LNG)
CFG_T960 = (0xFFFD, 0x061F, 0, 0, 0x0018)


# ---------------------------------------------------------------- bytes
def line(body):
    x = 0
    for c in body.encode():
        x ^= c
    return ("$%s*%02X\r\n" % (body, x)).encode()


def w(v):
    return struct.pack(">H", v & 0xFFFF)


def check_byte(bs, mode):
    """The byte that makes the record (including itself) XOR to 0, or sum to 0 mod 256."""
    if mode == "xor":
        x = 0
        for b in bs:
            x ^= b
        return x
    return (-sum(bs)) & 0xFF


def flight_header(fid, cfg, when, interval, mode, fuelunit=0, hp=0x20, pos=None):
    # hp bit 5 = OAT in deg F for models below 900; new protocol: five cfg words, then pos (start LAT, LNG)
    date = when.day | (when.month << 5) | ((when.year % 100) << 9)
    tim = (when.second // 2) | (when.minute << 5) | (when.hour << 11)
    h = w(fid) + b"".join(w(c) for c in cfg) + (struct.pack(">ii", pos["LAT"], pos["LNG"]) if pos else b"")
    h += bytes([fuelunit, hp]) + w(interval) + w(date) + w(tim)
    return h + bytes([check_byte(h, mode)])


def encode_records(rows, cols, mode, repeats=None, new=False, start=None):
    """rows: list of dict name -> stored integer (tenths for scale-10 columns). Returns the record bytes.
    Every running total starts at 240 (HP at 0), so the first record carries value - 240.
    repeats: {row index: n} -> that record carries repeat count n (the row before it is shown n more times).
    new: new protocol (two-byte flag words, groups 8-15); start: running totals that start elsewhere (LAT, LNG)."""
    repeats = repeats or {}
    prev = {n: (0 if n == "HP" else 240) for n in cols}
    prev.update(start or {})
    out = b""
    for r, row in enumerate(rows):
        ctrl = [0] * 16
        sign = [0] * 16
        data = [[None] * 8 for _ in range(16)]
        for n, (g, b, hg, hb, _) in cols.items():
            d = row[n] - prev[n]
            if d == 0:
                continue
            m = abs(d)
            lo, hi = m & 0xFF, m >> 8
            assert lo != 0, (n, r, d)        # a raw 0 would mark the value invalid
            assert hi == 0 or hg is not None, (n, r, d)
            ctrl[g] |= 1 << b
            data[g][b] = lo
            if d < 0:
                sign[g] |= 1 << b           # the hi half takes the sign of its lo half
            if hi:
                ctrl[hg] |= 1 << hb
                data[hg][hb] = hi
            prev[n] = row[n]
        flags = sum(1 << g for g in range(16) if ctrl[g])
        rec = (w(flags) * 2 if new else bytes([flags, flags])) + bytes([repeats.get(r, 0)])
        rec += bytes(ctrl[g] for g in range(16) if ctrl[g])
        rec += bytes(sign[g] for g in range(16) if ctrl[g] and g not in (6, 7))
        for g in range(16):
            for b in range(8):
                if ctrl[g] & (1 << b):
                    rec += bytes([data[g][b]])
        assert len(rec) >= 4
        out += rec + bytes([check_byte(rec, mode)])
    return out


def build_file(acid, model, sw, cfg, flights, mode, download, created_with=None, drop=None, build=None):
    """flights: list of (id, start datetime, rows, cols, repeats[, start LAT/LNG]). drop: header code to leave out
    (damaged file). build: firmware build number, written after sw in $C with beta 0."""
    blobs = []
    for fid, when, rows, cols, reps, *pos in flights:
        pos = pos[0] if pos else None
        fl = (flight_header(fid, cfg, when, 6, mode, pos=pos) +
              encode_records(rows, cols, mode, reps, new=model >= 900, start=pos))
        if len(fl) % 2:
            fl += b"\0"                      # sizes are in 16-bit words
        blobs.append((fid, fl))
    hdr = [("U", "U,%s" % acid), ("A", "A,155,130,500,450,60,1650,230,90"),
           ("C", "C,%d,%d,%d,0,%d,%d" % (model, cfg[0], cfg[1] | 0x1000, 0x2000, sw) +  # 0x1000: engine F, 0x2000: OAT F
            (",%d,0" % build if build else "")),
           ("F", "F,0,53,0,0,0"),            # fuel unit 0 = GPH, values in tenths
           ("T", "T,%d,%d,%d,%d,%d,0" % (download.month, download.day, download.year % 100, download.hour,
                                         download.minute))]
    hdr += [("D", "D,%d,%d" % (fid, len(fl) // 2)) for fid, fl in blobs]
    hdr += [("L", "L,0")]
    out = b"".join(line(body) for code, body in hdr if code != drop)
    out += b"".join(fl for _, fl in blobs)
    if created_with:
        out += line("V,Created With %s" % created_with)
    return out


# ---------------------------------------------------------------- flight profiles
def clamp_row(row):
    return {k: int(round(v)) for k, v in row.items()}


def fix_lo_zero(rows, cols, start=None):
    """Nudges a value by 1 where its delta would be a multiple of 256 (raw lo byte 0 = invalid)."""
    prev = {n: (0 if n == "HP" else 240) for n in cols}
    prev.update(start or {})
    for row in rows:
        for n in cols:
            if row[n] != prev[n] and abs(row[n] - prev[n]) % 256 == 0:
                row[n] += 1
            prev[n] = row[n]
    return rows


def single_normal(rng, n, ncyl, egt_base, cht_base, mark_at=None, with_map=True):
    """Climb (first 20%), cruise, descent (last 20%) with a little noise."""
    rows, usd = [], 0.0
    for r in range(n):
        ph = r / (n - 1)
        if ph < 0.2:        # climb: full power, rich
            rpm, ff, mp, hp, lift = 2650 - 150 * ph / 0.2, 16.0, 28.5, 80, -60 + 60 * ph / 0.2
        elif ph < 0.8:      # cruise
            rpm, ff, mp, hp, lift = 2400, 12.4, 23.1, 68, 0
        else:               # descent
            k = (ph - 0.8) / 0.2
            rpm, ff, mp, hp, lift = 2400 - 300 * k, 12.4 - 4 * k, 23.1 - 6 * k, 68 - 25 * k, -120 * k
        usd += ff * 6 / 3600
        row = {}
        for c in range(ncyl):
            row["E%d" % (c + 1)] = egt_base[c] + lift + rng.randint(-3, 3)
            row["C%d" % (c + 1)] = cht_base[c] + lift / 3 + rng.randint(-1, 1)
        row.update({"OILT": 185 + rng.randint(-1, 1), "CLD": (-2 if ph > 0.8 else 0), "OAT": 41 + rng.randint(0, 1),
                    "BAT": 141 + rng.randint(-1, 0), "FF": ff * 10 + rng.randint(-1, 1), "USD": usd * 10,
                    "RPM": rpm + rng.randint(-5, 5), "HP": hp, "MARK": 1 if r == mark_at else 0})
        if with_map:
            row["MAP"] = mp * 10 + rng.randint(-1, 1)
        rows.append(clamp_row(row))
    return rows


# lean-find peaks: (cylinder, record of its peak, peak EGT)
LEAN_PEAKS = [(3, 52, 1451), (1, 56, 1445), (6, 60, 1437), (2, 64, 1432), (4, 68, 1428), (5, 72, 1440)]


def single_leanfind(rng, n=120):
    """Climb 0-19, cruise 20-34 (EGTs steady), enrich 35-39 (fuel flow up), lean-find sweep 40-85
    (fuel flow down 0.1 per record; each EGT rises strictly to its peak, then falls strictly), enrich, descent.
    EGTs never all fall at once before the sweep, so a lean-find search over the whole flight finds this sweep."""
    peaks = {c: (pr, pv) for c, pr, pv in LEAN_PEAKS}
    cruise = {1: 1372, 2: 1361, 3: 1380, 4: 1355, 5: 1366, 6: 1369}
    cht = {1: 352, 2: 347, 3: 361, 4: 340, 5: 355, 6: 349}
    rows, usd = [], 0.0
    for r in range(n):
        if r < 20:
            ff, rpm, mp, hp = 16.0, 2650 - 5 * r, 28.5, 80
        elif r < 35:
            ff, rpm, mp, hp = 13.0, 2400, 23.4, 68
        elif r < 40:
            ff, rpm, mp, hp = min(14.2, 13.0 + 0.6 * (r - 34)), 2400, 23.4, 70
        elif r <= 85:
            ff, rpm, mp, hp = 14.2 - 0.1 * (r - 40), 2400 - (r - 40) // 4, 23.4, 70 - (r - 40) // 3
        elif r < 90:
            ff, rpm, mp, hp = 12.6, 2400, 23.4, 67
        else:
            k = (r - 90) / (n - 91)
            ff, rpm, mp, hp = 12.6 - 4 * k, 2400 - 300 * k, 23.4 - 6 * k, 67 - 25 * k
        usd += ff * 6 / 3600
        row = {}
        for c in range(1, 7):
            pr, pv = peaks[c]
            if r < 20:                       # climb: strictly rising
                e = cruise[c] - 3 * (20 - r)
            elif r < 35:                     # cruise: steady
                e = cruise[c]
            elif r <= 85:                    # enrich then sweep (value of the sweep curve at max(r, 40))
                t = max(r, 40)
                e = pv - (2 * (pr - t) + 0.15 * (pr - t) ** 2) if t <= pr else pv - (3 * (t - pr) + 0.2 * (t - pr) ** 2)
            elif r < 90:
                e = cruise[c] - 20
            else:
                e = cruise[c] - 20 - 150 * (r - 90) / (n - 91) + rng.randint(-2, 2)
            row["E%d" % c] = e
            row["C%d" % c] = cht[c] + (r - 60) // 10 + rng.randint(-1, 1) if r < 90 else cht[c] - (r - 90)
        row.update({"OILT": 188 + rng.randint(-1, 1), "CLD": (-3 if r >= 90 else 0), "OAT": 45, "BAT": 142,
                    "FF": ff * 10, "USD": usd * 10, "RPM": rpm, "MAP": mp * 10, "HP": hp, "MARK": 0})
        rows.append(clamp_row(row))
    # the sweep must be what the lean-find analysis sees: strict peaks, all falling after the last one
    for c, pr, pv in LEAN_PEAKS:
        col = [row["E%d" % c] for row in rows]
        assert all(col[i] < col[i + 1] for i in range(40, pr)) and all(col[i] > col[i + 1] for i in range(pr, 85))
        assert col[pr] == pv and max(col) == pv
    return rows


def twin_flight(rng, n, ncyl=6):
    rows, lusd, rusd = [], 0.0, 0.0
    le = [1330, 1352, 1341, 1365, 1338, 1349, 1357, 1334, 1346]
    re = [1344, 1336, 1358, 1347, 1329, 1361, 1340, 1352, 1398]   # RE9 (ncyl 9) is always the hottest right EGT
    lc = [335, 342, 351, 338, 346, 340, 344, 337, 349]
    rc = [339, 348, 336, 352, 341, 345, 343, 350, 338]
    for r in range(n):
        ph = r / (n - 1)
        if ph < 0.2:
            rpm, ff, lift = 2700 - 200 * ph / 0.2, 15.5, -50 + 50 * ph / 0.2
        elif ph < 0.8:
            rpm, ff, lift = 2450, 11.8, 0
        else:
            k = (ph - 0.8) / 0.2
            rpm, ff, lift = 2450 - 350 * k, 11.8 - 4 * k, -110 * k
        lff, rff = ff * 10 + rng.randint(-2, 2), ff * 10 + 3 + rng.randint(-2, 2)
        lusd += lff / 10 * 6 / 3600
        rusd += rff / 10 * 6 / 3600
        row = {}
        for c in range(ncyl):
            row["LE%d" % (c + 1)] = le[c] + lift + rng.randint(-3, 3)
            row["RE%d" % (c + 1)] = re[c] + lift + rng.randint(-3, 3)
            row["LC%d" % (c + 1)] = lc[c] + lift / 3 + rng.randint(-1, 1)
            row["RC%d" % (c + 1)] = rc[c] + lift / 3 + rng.randint(-1, 1)
        row.update({"LOILT": 182 + rng.randint(-1, 1), "ROILT": 186 + rng.randint(-1, 1),
                    "LCLD": -2 if ph > 0.8 else 0, "RCLD": -2 if ph > 0.8 else 0,
                    "OAT": 52 + rng.randint(0, 1), "BAT": 282 + rng.randint(-1, 0),
                    "LFF": lff, "RFF": rff, "LUSD": lusd * 10, "RUSD": rusd * 10,
                    "LRPM": rpm + rng.randint(-5, 5), "RRPM": rpm + 10 + rng.randint(-5, 5),
                    "MARK": 1 if r == n // 2 else 0})
        rows.append(clamp_row(row))
    return rows


# ---------------------------------------------------------------- expected decoder output (what ReadRecord returns)
def vb_str(v):
    return (" %d" % v) if v >= 0 else ("%d" % v)


def vb_pos(v, hemi):
    # LAT/LNG: hundredths of a minute -> N42.15.50 / W072.18.25
    m = abs(v)
    return "%s%0*d.%02d.%02d" % (hemi[v < 0], 2 if hemi == "NS" else 3, m // 6000, m % 6000 // 100, m % 100)


def us_time(t):
    return "%d/%d/%d %d:%02d:%02d %s" % (t.month, t.day, t.year, (t.hour % 12) or 12, t.minute, t.second,
                                         "PM" if t.hour >= 12 else "AM")


def expected_rows(rows, cols, order, start, repeats=None, twin=False):
    """ReadRecord rows under en-US."""
    repeats = repeats or {}
    out = ["TIME," + ",".join(order)]
    t = start
    for r, row in enumerate(rows):
        vals = []
        for name in order:
            if name in ("DIF", "LDIF"):
                e = [row[k] for k in (["E%d" % i for i in range(1, 10)] if not twin else ["LE%d" % i for i in range(1, 10)])
                     if k in row]
                vals.append(vb_str(max(e) - min(e)))
            elif name == "RDIF":
                e = [row["RE%d" % i] for i in range(1, 10) if "RE%d" % i in row]
                vals.append(vb_str(max(e) - min(e)))
            elif name in ("LAT", "LNG"):
                vals.append(vb_pos(row[name], "NS" if name == "LAT" else "EW"))
            elif name == "MARK":
                vals.append({0: "", 1: "X"}[row[name]])
            elif cols[name][4] == 10:
                vals.append("%.1f" % (row[name] / 10.0))
            else:
                vals.append(vb_str(row[name]))
        for _ in range(repeats.get(r, 0)):
            out.append(us_time(t) + out[-1][out[-1].index(","):])
            t += datetime.timedelta(seconds=6)
        out.append(us_time(t) + "," + ",".join(vals))
        t += datetime.timedelta(seconds=6)
    return out


# ---------------------------------------------------------------- files
def palm_wrap(dat, name="EzTrends single"):
    """Palm database: 78-byte header, one record entry, then the data with 8 filler bytes after every 4096."""
    body = b""
    for i in range(0, len(dat), 4096):
        body += dat[i:i + 4096]
        if i + 4096 < len(dat):
            body += b"\0" * 8
    hdr = name.encode().ljust(32, b"\0") + struct.pack(">HHIIIIII", 0, 1, 0x3C000000, 0x3C000000, 0, 0, 0, 0)
    hdr += b"DATA" + b"EzTr" + struct.pack(">II", 0, 0) + struct.pack(">H", 1)
    off = len(hdr) + 8 + 2
    hdr += struct.pack(">IB", off, 0) + b"\0\0\1" + b"\0\0"
    assert len(hdr) == off and b"$U," not in hdr
    return hdr + body


def csv_export(acid, model, sw, fid, start, rows, cols, order, duration):
    """The CSV export of one flight (writeCSVfile): 6 quoted lines, the column line, rows without the date."""
    q = '"'
    lines = [q + "EZSave     03/20/24" + q,
             q + "EDM-%d V%.2f J.P.Instruments (C) 2024" % (model, sw / 100.0) + q,
             q + "Aircraft Number " + acid + q,
             q + "Flight #%d %d/%d/%d %s" % (fid, start.month, start.day, start.year, us_time(start).split(" ", 1)[1]) + q,
             q + "Eng Deg F     OAT Deg F     F/F GPH" + q,
             q + "Duration %s Hours Interval 6 Seconds" % duration + q]
    for i, r in enumerate(expected_rows(rows, cols, order, start)):
        lines.append(r if i == 0 else r.split(" ", 1)[1])
    return ("\r\n".join(lines) + "\r\n").encode()


def vb_duration(nrec, interval=6):
    # ScanFile: one interval per record, Format$(hours, "##0.00")
    return "%.2f" % (nrec * interval / 3600.0)


def main(write_expected=False):
    rng = random.Random(20240315)
    S = datetime.datetime
    # single.dat
    f101 = fix_lo_zero(single_normal(rng, 90, 6, [1342, 1367, 1355, 1378, 1349, 1361], [348, 356, 362, 341, 352, 345],
                                     mark_at=45), SINGLE)
    f102 = fix_lo_zero(single_leanfind(rng), SINGLE)
    f103 = fix_lo_zero(single_normal(rng, 40, 6, [1338, 1359, 1350, 1371, 1344, 1357], [345, 351, 358, 339, 349, 343]),
                       SINGLE)
    single = [(101, S(2024, 3, 15, 9, 12, 0), f101, SINGLE, None),
              (102, S(2024, 3, 16, 14, 30, 20), f102, SINGLE, None),
              (103, S(2024, 3, 17, 16, 5, 0), f103, SINGLE, None)]
    single_dat = build_file("N12345", 700, 250, CFG_SINGLE6, single, "xor", S(2024, 3, 20, 10, 5),
                            created_with="EzTrends test generator")
    # single4.dat (4 cylinders, no MAP)
    C4 = {k: v for k, v in SINGLE.items() if k not in ("E5", "E6", "C5", "C6", "MAP")}
    O4 = [n for n in SINGLE_ORDER if n in C4 or n == "DIF"]
    f7 = fix_lo_zero(single_normal(rng, 70, 4, [1312, 1335, 1326, 1341], [331, 344, 338, 352], with_map=False), C4)
    f8 = fix_lo_zero(single_normal(rng, 64, 4, [1318, 1330, 1322, 1345], [334, 341, 336, 355], mark_at=30,
                                   with_map=False), C4)
    rep8 = {41: 3}   # record 41 repeats row 40 three times first (ScanFile's duration ignores that)
    four = [(7, S(2024, 5, 2, 8, 0, 0), f7, C4, None), (8, S(2024, 5, 4, 16, 45, 10), f8, C4, rep8)]
    single4_dat = build_file("N4CYL", 800, 310, CFG_SINGLE4, four, "sum", S(2024, 5, 5, 9, 30))
    # twin.dat
    f21 = fix_lo_zero(twin_flight(rng, 80), TWIN)
    f22 = fix_lo_zero(twin_flight(rng, 64), TWIN)
    twin = [(21, S(2024, 6, 10, 7, 30, 0), f21, TWIN, None), (22, S(2024, 6, 11, 13, 5, 40), f22, TWIN, None)]
    twin_dat = build_file("N760TW", 760, 150, CFG_TWIN, twin, "sum", S(2024, 6, 12, 18, 0))
    # t960.dat (new protocol; each flight starts at its own header LAT/LNG, in hundredths of a minute)
    t960 = []
    for fid, when, pos in ((31, S(2024, 7, 1, 8, 15, 0), {"LAT": 253550, "LNG": -433825}),     # N42.15.50 W072.18.25
                           (32, S(2024, 7, 2, 15, 40, 30), {"LAT": 203640, "LNG": -710430})):  # N33.56.40 W118.24.30
        rows = twin_flight(rng, 10, ncyl=9)
        for r, row in enumerate(rows):
            row.update({"LAT": pos["LAT"] + 13 * (r + 1), "LNG": pos["LNG"] - 17 * (r + 1), "LHRS": 12345 + fid,
                        "RHRS": 11872 + fid, "BAT2": 281})
        t960.append((fid, when, fix_lo_zero(rows, T960, pos), T960, None, pos))
    t960_dat = build_file("N960TW", 960, 108, CFG_T960, t960, "xor", S(2024, 7, 3, 12, 0), build=480)

    files = {
        "single.dat": single_dat,
        "single4.dat": single4_dat,
        "twin.dat": twin_dat,
        "t960.dat": t960_dat,
        "damaged.dat": build_file("N12345", 700, 250, CFG_SINGLE6, single[:1], "xor", S(2024, 3, 20, 10, 5), drop="F"),
        "single.pdb": palm_wrap(single_dat),
        "export.csv": csv_export("N12345", 700, 250, 103, single[2][1], f103, SINGLE, SINGLE_ORDER,
                                 vb_duration(len(f103))),
    }
    # badrec.dat: flip the last data byte before the checksum of flight 8's record 20
    bad = bytearray(single4_dat)
    fl8 = single4_dat.index(flight_header(8, CFG_SINGLE4, S(2024, 5, 4, 16, 45, 10), 6, "sum"))
    p = fl8 + 15 + len(encode_records(f8[:21], C4, "sum", rep8)) - 2
    bad[p] ^= 0x01
    files["badrec.dat"] = bytes(bad)
    for name, data in files.items():
        with open(os.path.join(HERE, name), "wb") as fh:
            fh.write(data)
    if write_expected:  # expected ReadRecord output (en-US) for checking the decoder, into the given folder
        for fid, start, rows, cols, reps, *_ in single + four + twin + t960:
            order = T960_ORDER if cols is T960 else TWIN_ORDER if cols is TWIN else (O4 if cols is C4 else SINGLE_ORDER)
            with open(os.path.join(write_expected, "flt%d.txt" % fid), "w") as fh:
                fh.write("\n".join(expected_rows(rows, cols, order, start, reps, twin=cols in (TWIN, T960))) + "\n")


if __name__ == "__main__":
    import sys
    main(sys.argv[2] if len(sys.argv) > 2 and sys.argv[1] == "--expected" else False)
