#!/usr/bin/env python3
"""Stand-in for the mini-lottery results web site that DownLoadDlg (ファイル > 当選番号データ取得) reads.

It serves, on this machine only, every page the program asks for, each made from a data file of
draws (one draw a line: stage,yyyy/MM/dd,five main numbers,bonus; lines starting with # are skipped).
The file is read again for every request, so a draw added to it shows up at once.
  /backnumber/lotoNNNN.html   old layout: the 50 draws from stage NNNN on, in stage order
  /backnumber/loto-yyyyMM.html new layout: that month's draws, newest first (404 for a month without one)
  /miniloto.html               the newest month's draws, in the new layout
Usage: python3 results_site.py DATAFILE [PORT]   (PORT 18080 is the one the resources name)
"""
import http.server
import re
import sys


def load_draws(path):
    draws = []
    with open(path, encoding="utf-8") as data:
        for line in data:
            fields = line.strip().split(",")
            if len(fields) == 8 and not line.startswith("#"):
                draws.append((int(fields[0]), fields[1], fields[2:7], fields[7]))
    return sorted(draws)


def render(title, draws, cell_class):
    """One table row a draw: stage, date, five main numbers, bonus; the header row is one the parsers drop."""
    def cells(tag, texts, cls):
        return "".join(f'<{tag} class="{cls}">{text}</{tag}>' for text in texts)
    header_class = cell_class or "hd"
    rows = [f'<tr><th class="{header_class}">回別</th><th class="{header_class}">抽せん日</th>'
            f'<th class="{header_class}" colspan="5">本数字</th><th class="{header_class}">ボーナス数字</th></tr>']
    for stage, day, numbers, bonus in draws:
        year, month, date = day.split("/")
        texts = [f"第{stage}回", f"{year}年{month}月{date}日"] + numbers + [f"({bonus})"]
        rows.append("<tr>" + cells("td", texts, cell_class or "num") + "</tr>")
    return ('<!DOCTYPE html>\n<html><head><meta charset="utf-8"><title>' + title + "</title></head>\n<body>\n"
            "<table>\n" + "\n".join(rows) + "\n</table>\n</body></html>\n")


class ResultsSite(http.server.BaseHTTPRequestHandler):
    data_file = ""

    def log_message(self, format, *args):
        pass  # quiet: the program's own messages tell what it fetched

    def do_GET(self):
        draws = load_draws(self.data_file)
        path = self.path.split("?")[0]
        page = None
        old = re.fullmatch(r"/backnumber/loto(\d{4,})\.html", path)
        month = re.fullmatch(r"/backnumber/loto-(\d{4})(\d{2})\.html", path)
        if old:
            first = int(old.group(1))
            chosen = [d for d in draws if first <= d[0] < first + 50]
            page = chosen and render(f"第{first}回から", chosen, None)
        elif month or (path == "/miniloto.html" and draws):
            year_month = f"{month.group(1)}/{month.group(2)}" if month else draws[-1][1][:7]
            chosen = [d for d in reversed(draws) if d[1].startswith(year_month + "/")]
            page = chosen and render(year_month, chosen, "center")
        if not page:
            self.send_error(404)
            return
        body = page.encode("utf-8")
        self.send_response(200)
        self.send_header("Content-Type", "text/html; charset=utf-8")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


if __name__ == "__main__":
    ResultsSite.data_file = sys.argv[1]
    port = int(sys.argv[2]) if len(sys.argv) > 2 else 18080
    server = http.server.ThreadingHTTPServer(("127.0.0.1", port), ResultsSite)
    print(f"results site on http://localhost:{port}/ from {sys.argv[1]}", flush=True)
    server.serve_forever()
