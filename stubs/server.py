#!/usr/bin/env python3
"""Stand-in for the two web hosts that AccuWallpaper calls, reached through http_proxy:

- the National Weather Service's current-observations feed: a request for .../<ID>.xml answers
  a current_observation document for that station, its weather read at each request from the
  weather file, one line a station: "<ID> <weather text>", e.g. "KDSM Light Rain". A station
  with no line gets 404.
- the vendor's activation server: activationkey.php always answers "nomatch".

Usage: server.py PORT WEATHER_FILE LIST_XML
"""
import email.utils
import re
import sys
import xml.etree.ElementTree as ET
from datetime import datetime
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import urlsplit
from xml.sax.saxutils import escape

PORT, WEATHER_FILE, LIST_XML = int(sys.argv[1]), sys.argv[2], sys.argv[3]


def current_weather(station_id):
    with open(WEATHER_FILE, encoding="utf-8") as lines:
        for line in lines:
            parts = line.strip().split(" ", 1)
            if len(parts) == 2 and parts[0].upper() == station_id:
                return parts[1].strip()
    return None


def observation(station_id, weather):
    station = next((s for s in ET.parse(LIST_XML).getroot().iter("station")
                    if s.findtext("station_id") == station_id), None)
    name = station.findtext("station_name") + ", " + station.findtext("state") if station is not None else station_id
    now = datetime.now().astimezone()
    children = [
        ("credit", "NOAA's National Weather Service"),
        ("credit_URL", "http://weather.gov/"),
        ("image", "<url>http://weather.gov/images/xml_logo.gif</url><title>NOAA's National Weather Service</title>"
                  "<link>http://weather.gov</link>"),
        ("suggested_pickup", "15 minutes after the hour"),
        ("suggested_pickup_period", "60"),
        ("location", escape(name)),
        ("station_id", station_id),
        ("latitude", station.findtext("latitude") if station is not None else ""),
        ("longitude", station.findtext("longitude") if station is not None else ""),
        ("observation_time", "Last Updated on " + now.strftime("%b %d %Y, %I:%M %p %Z")),
        ("observation_time_rfc822", email.utils.format_datetime(now)),
        ("weather", escape(weather)),
    ]
    body = "".join(f"\n\t<{tag}>{value}</{tag}>" for tag, value in children)
    return f'<?xml version="1.0" encoding="ISO-8859-1"?>\n<current_observation version="1.0">{body}\n</current_observation>\n'


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        path = urlsplit(self.path).path
        feed = re.search(r"/([A-Za-z0-9]+)\.xml$", path)
        station_id = feed.group(1).upper() if feed else None
        weather = current_weather(station_id) if feed else None
        if path.endswith("/activationkey.php"):
            self.answer(200, "text/html", "nomatch")
        elif weather is not None:
            self.answer(200, "text/xml", observation(station_id, weather))
        else:
            self.answer(404, "text/plain", "Not Found")

    def answer(self, status, content_type, text):
        data = text.encode("iso-8859-1")
        self.send_response(status)
        self.send_header("Content-Type", content_type)
        self.send_header("Content-Length", str(len(data)))
        self.end_headers()
        self.wfile.write(data)


ThreadingHTTPServer(("127.0.0.1", PORT), Handler).serve_forever()
