#!/usr/bin/env python3
"""Local stand-in for DreamNote's web service (the vendor's servers cannot be reached here).

Sign-in and subscription are a plain stand-in: accounts come from seed.json beside this file,
every account is unpaid unless a test's own call to /stub/paid records a paid period.
Cloud storage is a small working replacement: shared clouds with members and join keys,
private notes per account, download/upload tokens, uploaded notes kept as real files in
$STUB_STATE/cloudfiles.

Listens on 127.0.0.1 port 80 (http) and 40000 (https, certificate from $STUB_CERT/$STUB_KEY,
made by setup.sh) and answers the same paths on every host (the Host header is ignored).
Written from the client's callers; state lives in memory and is
seeded again at start and by /stub/reset.

Settings (environment): STUB_STATE (default /tmp/dreamnote-stub), STUB_CERT, STUB_KEY,
STUB_HTTP_PORT (80), STUB_HTTPS_PORT (40000), STUB_CURRENT_VERSION (1.11),
STUB_DOWNLOAD_FILE (file served at /download/DreamNote.exe; /stub/version can set it too).
A test's own /stub/fail?path=P&seconds=N makes the next request to P wait N seconds and then
answer HTTP 500, so the client's error paths can be run.
"""
import datetime
import html
import json
import os
import re
import secrets
import shutil
import ssl
import struct
import sys
import threading
import time
import zlib
from http.cookies import SimpleCookie
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qsl, quote, urlencode, urlsplit

HERE = os.path.dirname(os.path.abspath(__file__))
STATE_DIR = os.environ.get("STUB_STATE", "/tmp/dreamnote-stub")
FILES_DIR = os.path.join(STATE_DIR, "cloudfiles")
COOKIE = "DNSESSID"
MAIN = "http://app.studyvendor.example"

lock = threading.Lock()
S = {}


def reset():
    """Loads seed.json into memory and puts the seed notes' files into a fresh files folder."""
    with open(os.path.join(HERE, "seed.json"), encoding="utf-8") as f:
        seed = json.load(f)
    shutil.rmtree(FILES_DIR, ignore_errors=True)
    os.makedirs(FILES_DIR)
    S.clear()
    S.update(
        accounts={a["id"].lower(): dict(a, paid=[], counts={}, hash="") for a in seed["accounts"]},
        groups=seed["groups"], servers=seed["servers"], limits=seed["limits"],
        clouds={c["hash"]: dict(c) for c in seed["clouds"]}, notices=seed["notices"],
        notes={}, sessions={}, last=None, tokens={}, fail={},
        version=os.environ.get("STUB_CURRENT_VERSION", "1.11"), vermode="update",
        download=os.environ.get("STUB_DOWNLOAD_FILE", ""))
    for n in seed["notes"]:
        shutil.copyfile(os.path.join(HERE, "seed", n["file"]), os.path.join(FILES_DIR, n["hash"]))
        note = {k: v for k, v in n.items() if k != "file"}
        note.update(size=os.path.getsize(os.path.join(FILES_DIR, n["hash"])), date=now())
        S["notes"][n["hash"]] = note


def now():
    return datetime.datetime.now().strftime("%Y-%m-%d %H:%M")


def ver(v):
    return tuple(int(x) for x in re.findall(r"\d+", v or ""))


def page(title, body):
    return ("<!DOCTYPE html>\n<html><head><meta charset=\"utf-8\"><title>%s</title></head>\n"
            "<body>\n%s\n</body></html>\n" % (html.escape(title), body))


def esc(s):
    return html.escape(str(s))


def png(w, h, rgb):
    raw = b"".join(b"\x00" + bytes(rgb) * w for _ in range(h))

    def chunk(t, d):
        return struct.pack(">I", len(d)) + t + d + struct.pack(">I", zlib.crc32(t + d) & 0xffffffff)
    return (b"\x89PNG\r\n\x1a\n" + chunk(b"IHDR", struct.pack(">IIBBBBB", w, h, 8, 2, 0, 0, 0))
            + chunk(b"IDAT", zlib.compress(raw)) + chunk(b"IEND", b""))


# ---- billing -------------------------------------------------------------------------------

def paid_state(acc):
    """('valid'|'expiredsoon'|'expired', end date or None) for today."""
    today = datetime.date.today()
    ends = [t for f, t in acc["paid"] if f <= today <= t]
    if ends:
        end = max(ends)
        return ("expiredsoon" if (end - today).days <= 7 else "valid"), end
    past = [t for f, t in acc["paid"] if t < today]
    return "expired", (max(past) if past else None)


# ---- sign-in and account -------------------------------------------------------------------

def viewer(h):
    """The account of the request's session cookie; without one (browser pages, other hosts)
    the account that signed in last, while its session is live."""
    c = SimpleCookie()
    try:
        c.load(h.headers.get("Cookie", ""))
    except Exception:
        pass
    sid = c[COOKIE].value if COOKIE in c else S["last"]
    s = S["sessions"].get(sid)
    return S["accounts"][s["id"]] if s and s["live"] else None


def login(h, q):
    acc = S["accounts"].get(q.get("tid", "").lower())
    if acc is None or acc["password"] != q.get("tpw", ""):
        return "wronginfo"
    if ver(q.get("thisver")) < ver(S["version"]):
        if S["vermode"] == "download":
            return "old:download;드림노트 새 버전(%s)이 나왔습니다. 새 버전을 내려받아 설치해 주세요.;%s/download/DreamNote.exe" % (S["version"], MAIN)
        return "old:update;드림노트 새 버전(%s)이 나왔습니다. 자동 업데이트를 시작합니다.;%s/download/DreamNote.exe" % (S["version"], MAIN)
    sid = secrets.token_hex(16)
    S["sessions"][sid] = {"id": acc["id"].lower(), "live": True}
    S["last"] = sid
    acc["hash"] = secrets.token_hex(16)
    h.cookies.append("%s=%s; Path=/" % (COOKIE, sid))
    state, end = paid_state(acc)
    sub = "%s/win/web/subscribe.php?from=login&thisver=%s" % (MAIN, quote(q.get("thisver", "")))
    if state == "expired":
        return "expired:subscription;드림노트 사용기간이 만료되었습니다. 구독 후 모든 기능을 사용할 수 있습니다.;" + sub
    if state == "expiredsoon":
        return "success:expiredsoon;사용기간이 %s에 만료됩니다. 지금 연장하시겠습니까?;%s" % (end, sub)
    return "success:valid;"


def info(h, q):
    acc = viewer(h)
    if acc is None:
        return "fail:session"
    if q.get("request") == "instance":
        return "success:hash=" + acc["hash"]
    if q.get("request") != "basic":
        return "fail:protocol"
    end = paid_state(acc)[1]
    group = S["groups"].get(acc["group"])
    return "success:" + urlencode([
        ("nickname", acc["nickname"]), ("hash", acc["hash"]), ("expiredate", str(end) if end else ""),
        ("groupname", group["name"] if group else ""),
        ("groupcustomlogo", "%s/grouplogo/%s.png" % (MAIN, acc["group"]) if group else ""),
        ("more", acc["more"])], quote_via=quote)


def setinfo(h, q):
    acc = viewer(h)
    if acc is None:
        return "fail:session"
    req = q.get("request", "")
    if not req.startswith("stat_count_"):
        return "fail:protocol"
    acc["counts"][req] = acc["counts"].get(req, 0) + 1
    return "success"


def logout(h, q):
    c = SimpleCookie()
    try:
        c.load(h.headers.get("Cookie", ""))
    except Exception:
        pass
    s = S["sessions"].get(c[COOKIE].value if COOKIE in c else S["last"])
    if s:
        s["live"] = False
    return "success"


# ---- cloud ---------------------------------------------------------------------------------

def new_token(**kw):
    t = secrets.token_hex(16)
    S["tokens"][t] = dict(kw, exp=time.time() + S["limits"]["token_seconds"])
    return t


def take_token(t, kind, keep):
    tok = S["tokens"].get(t or "")
    if not tok or tok["kind"] != kind or tok["exp"] < time.time():
        return None
    if not keep:
        del S["tokens"][t]
    return tok


def may_read(acc, note):
    if note["cloud"]:
        return acc["id"].lower() in S["clouds"][note["cloud"]]["members"]
    return note["owner"] == acc["id"].lower()


def download_token(h, q):
    acc = viewer(h)
    if acc is None:
        return "error|auth"
    note = S["notes"].get(q.get("hash", ""))
    if note is None or not os.path.exists(os.path.join(FILES_DIR, note["hash"])):
        return "error|nofile"
    if note["server"] not in S["servers"]:
        return "error|noserver"
    if not may_read(acc, note):
        return "error|permission"
    t = new_token(kind="down", note=note["hash"])
    return "success|%s|https://%s:40000/cloud/download/%s" % (t, note["server"], note["hash"])


def download(h, q, nhash):
    tok = take_token(q.get("token"), "down", keep=True)
    note = S["notes"].get(nhash)
    if tok is None or tok["note"] != nhash or note is None:
        return 200, {}, b"error|token"
    with open(os.path.join(FILES_DIR, nhash), "rb") as f:
        data = f.read()
    return 200, {"Content-Type": "application/octet-stream",
                 "Content-Disposition": "attachment; filename=" + quote(note["name"], safe="")}, data


def upload_token(h, q):
    acc = viewer(h)
    if acc is None:
        return "error|auth"
    kind = q.get("uploadtype", "")
    cloud = S["clouds"].get(q.get("cloudhash", ""))
    if kind not in ("shared", "private") or (kind == "shared" and cloud is None):
        return "error|uploadtype"
    if q.get("server") not in S["servers"]:
        return "error|noserver"
    if kind == "shared" and acc["id"].lower() not in cloud["members"]:
        return "error|permission"
    t = new_token(kind="up", id=acc["id"].lower(), type=kind, server=q["server"],
                  cloud=cloud["hash"] if kind == "shared" else "")
    return "success|%s|https://%s:40000/cloud/_upload.php" % (t, q["server"])


def multipart(h, body):
    """Form fields and files of a multipart/form-data body: ({name: text}, {name: (filename, bytes)})."""
    m = re.search(r'boundary="?([^";]+)"?', h.headers.get("Content-Type", ""))
    fields, files = {}, {}
    if not m:
        return fields, files
    for part in body.split(b"--" + m.group(1).encode())[1:]:
        if part.startswith(b"--"):
            break
        head, _, data = part.partition(b"\r\n\r\n")
        head = head.decode("utf-8", "replace")
        if data.endswith(b"\r\n"):
            data = data[:-2]
        name = re.search(r'name="([^"]*)"', head)
        fname = re.search(r'filename="([^"]*)"', head)
        if not name:
            continue
        if fname:
            files[name.group(1)] = (fname.group(1), data)
        else:
            fields[name.group(1)] = data.decode("utf-8", "replace")
    return fields, files


def upload(h, q, body):
    fields, files = multipart(h, body)
    tok = take_token(fields.get("token") or q.get("token"), "up", keep=False)
    if tok is None:
        return "error|auth"
    fname, data = files.get("notefile", ("", b""))
    if not data:
        return "error|nofile"
    name = re.split(r"[\\/]", fname)[-1]
    if os.path.splitext(name)[1].lower() not in (".dnt", ".dnz"):
        return "error|fileext"
    lim = S["limits"]
    if len(data) > lim["filesize"]:
        return "error|filesize"
    if tok["type"] == "shared":
        cloud = S["clouds"][tok["cloud"]]
        if cloud["closed"]:
            return "error|closed"
        mine = [n for n in S["notes"].values() if n["cloud"] == cloud["hash"]]
        maxcount, maxtotal = cloud["maxcount"], cloud["maxtotalsize"]
    else:
        mine = [n for n in S["notes"].values() if not n["cloud"] and n["owner"] == tok["id"]]
        maxcount, maxtotal = lim["private_count"], lim["private_totalsize"]
    if len(mine) >= maxcount:
        return "error|count"
    if sum(n["size"] for n in mine) + len(data) > maxtotal:
        return "error|totalsize"
    nhash = secrets.token_hex(8)
    try:
        with open(os.path.join(FILES_DIR, nhash), "wb") as f:
            f.write(data)
    except OSError:
        return "error|final"
    S["notes"][nhash] = {
        "hash": nhash, "name": name, "title": fields.get("notetitle", "") or name,
        "type": fields.get("notetype", ""), "groupcount": fields.get("groupcount", ""),
        "cloud": tok["cloud"], "owner": tok["id"], "server": tok["server"], "size": len(data), "date": now()}
    return "success|" + nhash


def note_table(notes):
    if not notes:
        return "<p>올라온 노트가 없습니다.</p>"
    rows = "".join(
        "<tr><td><a href=\"dreamnote://cloud/openhash/%s\">%s</a></td><td>%s</td><td>%s</td><td>%s</td><td>%s</td><td>%s</td></tr>\n"
        % (n["hash"], esc(n["title"]), esc(n["type"]), esc(n["groupcount"]),
           esc(S["accounts"][n["owner"]]["nickname"]), esc(n["size"]), esc(n["date"])) for n in notes)
    return ("<table border=\"1\"><tr><th>제목</th><th>형식</th><th>문항</th><th>올린 사람</th><th>크기(바이트)</th><th>날짜</th></tr>\n%s</table>\n"
            "<p><a href=\"dreamnote://cloud/openhash/%s\">모두 받기</a></p>" % (rows, ",".join(n["hash"] for n in notes)))


NOT_SIGNED_IN = "<p>드림노트에 로그인한 뒤 이용해 주세요.</p>"


def cloud_page(h, q):
    acc = viewer(h)
    if acc is None:
        return page("공유 클라우드", NOT_SIGNED_IN)
    me = acc["id"].lower()
    out = ["<h1>공유 클라우드</h1>"]
    for c in S["clouds"].values():
        if me not in c["members"]:
            continue
        notes = [n for n in S["notes"].values() if n["cloud"] == c["hash"]]
        out.append("<h2>%s%s</h2>\n<p>참여자 %d명 · 노트 %d/%d개 · %d/%d바이트</p>\n"
                   "<p><a href=\"dreamnote://cloud/upload/%s/%s/%s\">이 클라우드에 올리기</a></p>\n%s"
                   % (esc(c["name"]), " (업로드 마감)" if c["closed"] else "", len(c["members"]), len(notes),
                      c["maxcount"], sum(n["size"] for n in notes), c["maxtotalsize"],
                      c["server"], quote(c["name"], safe=""), c["hash"], note_table(notes)))
    if len(out) == 1:
        out.append("<p>참여한 공유 클라우드가 없습니다.</p>")
    out.append("<p><a href=\"/cloud/addcloud.php\">클라우드 참여하기</a></p>")
    return page("공유 클라우드", "\n".join(out))


def private_page(h, q):
    acc = viewer(h)
    if acc is None:
        return page("개인 클라우드", NOT_SIGNED_IN)
    notes = [n for n in S["notes"].values() if not n["cloud"] and n["owner"] == acc["id"].lower()]
    lim = S["limits"]
    return page("개인 클라우드", "<h1>개인 클라우드</h1>\n<p>노트 %d/%d개 · %d/%d바이트</p>\n"
                "<p><a href=\"dreamnote://cloud/privateupload/%s\">개인 클라우드에 올리기</a></p>\n%s"
                % (len(notes), lim["private_count"], sum(n["size"] for n in notes), lim["private_totalsize"],
                   S["servers"][0], note_table(notes)))


def addcloud_page(h, q):
    acc = viewer(h)
    if acc is None:
        return page("클라우드 참여", NOT_SIGNED_IN)
    form = ("<form action=\"/cloud/addcloud.php\" method=\"get\">참여 키: <input name=\"key\"> "
            "<input type=\"submit\" value=\"참여\"></form>")
    key = q.get("key", "").strip()
    if not key:
        return page("클라우드 참여", "<h1>클라우드 참여</h1>\n<p>받은 참여 키를 입력해 주세요.</p>\n" + form)
    cloud = next((c for c in S["clouds"].values() if c["key"].lower() == key.lower()), None)
    if cloud is None:
        msg = "참여 키가 올바르지 않습니다."
    elif acc["id"].lower() in cloud["members"]:
        msg = "이미 참여한 클라우드입니다: " + esc(cloud["name"])
    else:
        cloud["members"].append(acc["id"].lower())
        msg = "클라우드에 참여했습니다: " + esc(cloud["name"])
    return page("클라우드 참여", "<h1>클라우드 참여</h1>\n<p>%s</p>\n<p><a href=\"/cloud/\">공유 클라우드 보기</a></p>\n%s" % (msg, form))


def about_page(h, q):
    lim = S["limits"]
    return page("드림노트 클라우드란?", "<h1>드림노트 클라우드</h1>\n<p>공유 클라우드에서는 참여자끼리 노트를 나누고, "
                "개인 클라우드에는 내 노트를 보관합니다. 참여 키를 받으면 공유 클라우드에 참여할 수 있습니다.</p>\n"
                "<p>올릴 수 있는 파일: .dnt, .dnz · 한 파일 최대 %d바이트 · 개인 클라우드 최대 %d개, %d바이트</p>"
                % (lim["filesize"], lim["private_count"], lim["private_totalsize"]))


def dropbox_page(h, q):
    return page("Dropbox", "<p>이 서버에서는 Dropbox 연결을 제공하지 않습니다.</p>")


# ---- pages ---------------------------------------------------------------------------------

def web_page(h, q, name):
    acc = viewer(h)
    who = ("<p>%s (%s)</p>" % (esc(acc["nickname"]), esc(acc["id"]))) if acc else NOT_SIGNED_IN
    if name == "register":
        return page("드림노트 회원가입", "<h1>회원가입</h1>\n<p>이 서버의 계정은 관리자가 만듭니다.</p>")
    if name == "subscribe":
        if acc is None:
            return page("드림노트 구독", "<h1>구독</h1>\n" + who)
        state, end = paid_state(acc)
        text = {"valid": "사용 중입니다.", "expiredsoon": "곧 만료됩니다.", "expired": "사용기간이 없습니다."}[state]
        return page("드림노트 구독", "<h1>구독</h1>\n%s\n<p>%s 만료일: %s</p>\n<p>이 서버에서는 결제를 받지 않습니다.</p>"
                    % (who, text, end or "없음"))
    if name == "mypage":
        if acc is None:
            return page("내 정보", "<h1>내 정보</h1>\n" + who)
        group = S["groups"].get(acc["group"])
        end = paid_state(acc)[1]
        return page("내 정보", "<h1>내 정보</h1>\n%s\n<p>소속: %s</p>\n<p>만료일: %s</p>"
                    % (who, esc(group["name"]) if group else "없음", end or "없음"))
    if name == "report":
        title = "버그 신고" if q.get("category") == "report" else "문의하기"
        return page("드림노트 " + title, "<h1>%s</h1>\n%s\n<p>내용을 적어 관리자에게 보내 주세요.</p>" % (title, who))
    return None


def notice_page(h, q):
    items = "".join("<li>%s</li>\n" % esc(n) for n in S["notices"])
    return page("드림노트 공지사항", "<h1>공지사항</h1>\n<ul>\n%s</ul>\n"
                "<p><a href=\"dreamnote://app.studyvendor.example/win/web/mypage.php?from=notice\">내 정보</a> · "
                "<a href=\"external://homepage.example/\">드림노트 홈페이지</a></p>" % items)


def redirection_page(h, q):
    return page("드림노트", "<p>공지사항을 불러오지 못했습니다.</p>\n"
                "<p><a href=\"http://app.studyvendor.example/win/notice.php\">다시 시도</a></p>")


def home_page(h, q):
    return page("드림노트", "<h1>드림노트</h1>\n<p>카드와 믹스 노트로 공부하는 프로그램입니다.</p>")


# ---- test-only calls (/stub/) --------------------------------------------------------------

def stub(h, q, name):
    if name == "reset":
        reset()
        return "ok"
    if name == "fail":
        S["fail"][q.get("path", "")] = float(q.get("seconds") or 0)
        return "ok"
    if name == "version":
        if not ver(q.get("ver")):
            return "error|ver"
        S["version"] = q["ver"]
        S["vermode"] = "download" if q.get("mode") == "download" else "update"
        if q.get("file"):
            S["download"] = q["file"]
        return "ok"
    acc = S["accounts"].get(q.get("id", "").lower())
    if acc is None:
        return "error|id"
    if name == "paid":
        try:
            f, t = (datetime.date.fromisoformat(q.get(k, "")) for k in ("from", "to"))
        except ValueError:
            return "error|date"
        acc["paid"].append((f, t))
        return "ok"
    if name == "counts":
        return "".join("%s=%d\n" % kv for kv in sorted(acc["counts"].items()))
    return None


FORM = {"/win/login_proc.php": login, "/win/info_proc.php": info, "/win/setinfo_proc.php": setinfo,
        "/win/logout_proc.php": logout, "/cloud/_get_download_token.php": download_token,
        "/cloud/_get_upload_token.php": upload_token}
PAGES = {"/": home_page, "/cloud/": cloud_page, "/cloud/index.php": cloud_page, "/cloud/private.php": private_page,
         "/cloud/addcloud.php": addcloud_page, "/cloud/about.php": about_page,
         "/win/cloud/dropbox_browser.php": dropbox_page, "/win/notice.php": notice_page,
         "/~user/404_redirection.php": redirection_page}


class Handler(BaseHTTPRequestHandler):
    protocol_version = "HTTP/1.1"

    def route(self, path, q, body):
        text = lambda s: (200, {"Content-Type": "text/plain; charset=utf-8"}, s.encode())
        htm = lambda s: (200, {"Content-Type": "text/html; charset=utf-8"}, s.encode())
        if path == "/win/online.php":
            return text("online")
        if path in FORM:
            return text(FORM[path](self, q))
        if path == "/cloud/_upload.php":
            return text(upload(self, q, body))
        if path.startswith("/cloud/download/"):
            return download(self, q, path[len("/cloud/download/"):])
        if path in PAGES:
            return htm(PAGES[path](self, q))
        m = re.fullmatch(r"/win/web/(\w+)\.php", path)
        if m and (reply := web_page(self, q, m.group(1))) is not None:
            return htm(reply)
        m = re.fullmatch(r"/grouplogo/(\w+)\.png", path)
        if m and m.group(1) in S["groups"]:
            return 200, {"Content-Type": "image/png"}, png(120, 40, bytes.fromhex(S["groups"][m.group(1)]["logocolor"]))
        if path == "/download/DreamNote.exe" and os.path.isfile(S["download"]):
            with open(S["download"], "rb") as f:
                return 200, {"Content-Type": "application/octet-stream"}, f.read()
        m = re.fullmatch(r"/stub/(\w+)", path)
        if m and (reply := stub(self, q, m.group(1))) is not None:
            return text(reply)
        return 404, {"Content-Type": "text/html; charset=utf-8"}, page("404 Not Found", "<h1>404 Not Found</h1>").encode()

    def handle_any(self):
        url = urlsplit(self.path)
        body = self.rfile.read(int(self.headers.get("Content-Length") or 0))
        q = dict(parse_qsl(url.query, keep_blank_values=True))
        if "application/x-www-form-urlencoded" in self.headers.get("Content-Type", ""):
            q.update(parse_qsl(body.decode("utf-8", "replace"), keep_blank_values=True))
        self.cookies = []
        with lock:
            wait = S["fail"].pop(url.path, None)
        if wait is not None:
            time.sleep(wait)
            self.send_error(500)
            return
        with lock:
            status, headers, data = self.route(url.path, q, body)
        self.send_response(status)
        for k, v in headers.items():
            self.send_header(k, v)
        for c in self.cookies:
            self.send_header("Set-Cookie", c)
        self.send_header("Content-Length", str(len(data)))
        self.end_headers()
        if self.command != "HEAD":
            self.wfile.write(data)

    do_GET = do_POST = do_HEAD = handle_any


class TLSServer(ThreadingHTTPServer):
    """Does the TLS handshake in the connection's own thread."""

    def finish_request(self, request, client_address):
        try:
            request = self.ctx.wrap_socket(request, server_side=True)
        except (ssl.SSLError, OSError):
            return
        try:
            super().finish_request(request, client_address)
        finally:
            request.close()


def main():
    reset()
    http = ThreadingHTTPServer(("127.0.0.1", int(os.environ.get("STUB_HTTP_PORT", "80"))), Handler)
    https = TLSServer(("127.0.0.1", int(os.environ.get("STUB_HTTPS_PORT", "40000"))), Handler)
    https.ctx = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
    https.ctx.load_cert_chain(os.environ.get("STUB_CERT", os.path.join(STATE_DIR, "ca", "server.crt")),
                              os.environ.get("STUB_KEY", os.path.join(STATE_DIR, "ca", "server.key")))
    threading.Thread(target=https.serve_forever, daemon=True).start()
    print("service stand-in listening on 127.0.0.1:%d (http) and :%d (https)"
          % (http.server_port, https.server_port), file=sys.stderr, flush=True)
    http.serve_forever()


if __name__ == "__main__":
    main()
