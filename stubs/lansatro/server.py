#!/usr/bin/env python3
"""Stand-in for the LansaTro CRM server, which can't be had here.

Answers POST /api/v1/sm.php with the XML that LansaTro's Form1 sends:
<root><action>A</action><data><auth_username>U</auth_username><auth_password>MD5</auth_password>...</data></root>
Its data (users with their passwords, contacts, opportunity statuses, opportunities) comes from
data.json beside it and is kept in memory while it runs.

Usage: server.py PORT   (0 picks a free port); prints the server's URL when it is listening.
"""
import hashlib
import json
import os
import sys
import threading
from datetime import datetime
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from xml.etree import ElementTree

with open(os.path.join(os.path.dirname(os.path.abspath(__file__)), 'data.json')) as data_file:
    DATA = json.load(data_file)
LOCK = threading.Lock()

FIELDS = {
    'list-contacts': ('contacts', ['accountid', 'contactid', 'name', 'company', 'jobtitle', 'mobile', 'fax', 'addressline1',
                                   'addressline2', 'city', 'state', 'zip', 'country', 'web', 'phone', 'username']),
    'list-opportunity-status': ('statuses', ['pkey', 'active', 'friendlyname', 'fieldname', 'item', 'itemtype']),
    'list-opportunity': ('opportunities', ['id', 'title', 'company', 'contact', 'phone', 'email', 'owner', 'companyid', 'source',
                                           'status', 'probability', 'amount', 'closedate', 'followdate', 'notes', 'active']),
}
MODIFIED = ['title', 'company', 'contact', 'phone', 'email', 'owner', 'source', 'status', 'probability', 'amount', 'notes']


def response(children):
    root = ElementTree.Element('response')
    root.extend(children)
    return ElementTree.tostring(root, encoding='utf-8', xml_declaration=True)


def message(tag, text):
    element = ElementTree.Element(tag)
    element.text = text
    return response([element])


def rows(records, fields):
    listed = ElementTree.Element('rows')
    for record in records:
        row = ElementTree.SubElement(listed, 'row')
        for field in fields:
            ElementTree.SubElement(row, field).text = record[field]
    return response([listed])


def iso_date(value):
    return datetime.strptime(value, '%Y%m%d').strftime('%Y-%m-%d')


def modify_opportunity(data):
    values = {field: data.findtext(field, '') for field in MODIFIED}
    try:
        values['closedate'] = iso_date(data.findtext('closedate', ''))
        values['followdate'] = iso_date(data.findtext('followup', ''))
    except ValueError:
        return message('error', 'Dates must be given as yyyyMMdd.')
    values['active'] = '1' if data.findtext('active', '') == 'true' else '0'
    opportunities = DATA['opportunities']
    opportunity_id = data.findtext('id', '')
    if opportunity_id == '':
        new_id = str(max([int(o['id']) for o in opportunities] + [0]) + 1)
        opportunities.append(dict(values, id=new_id, companyid=''))
        return message('message', 'The opportunity has been created successfully.')
    for opportunity in opportunities:
        if opportunity['id'] == opportunity_id:
            opportunity.update(values)
            return message('message', 'The opportunity has been modified successfully.')
    return message('error', 'No opportunity has the id %s.' % opportunity_id)


def answer(body):
    try:
        root = ElementTree.fromstring(body)
    except ElementTree.ParseError as error:
        return message('error', 'The request is not well-formed XML: %s' % error)
    action = root.findtext('action', '')
    data = root.find('data')
    if data is None:
        return message('error', 'The request has no data.')
    user = data.findtext('auth_username', '')
    password = data.findtext('auth_password', '')
    if not any(u['username'] == user and hashlib.md5(u['password'].encode('utf-8')).hexdigest() == password
               for u in DATA['users']):
        return message('error', 'Wrong user name or password.')
    with LOCK:
        if action in FIELDS:
            records, fields = FIELDS[action]
            return rows(DATA[records], fields)
        if action == 'modify-opportunity':
            return modify_opportunity(data)
    return message('error', 'Unknown action: %s' % action)


class Handler(BaseHTTPRequestHandler):
    def do_POST(self):
        if self.path != '/api/v1/sm.php':
            self.send_error(404)
            return
        body = self.rfile.read(int(self.headers.get('Content-Length', 0)))
        reply = answer(body)
        self.send_response(200)
        self.send_header('Content-Type', 'text/xml; charset=utf-8')
        self.send_header('Content-Length', str(len(reply)))
        self.end_headers()
        self.wfile.write(reply)

    def log_message(self, format, *args):
        pass


if __name__ == '__main__':
    server = ThreadingHTTPServer(('127.0.0.1', int(sys.argv[1])), Handler)
    print('http://127.0.0.1:%d' % server.server_port, flush=True)
    server.serve_forever()
