// Builds the chart page that the library embeds as Properties.Resources.core: core.html with each
// /*inline:path*/ replaced by that file from node_modules, gzipped into the file given as argument.
var fs = require('fs');
var path = require('path');
var zlib = require('zlib');

var page = fs.readFileSync(path.join(__dirname, 'core.html'), 'utf8').replace(/\/\*inline:([^*]+)\*\//g, function (m, file) {
	return fs.readFileSync(path.join(__dirname, 'node_modules', file), 'utf8').replace(/<\/script/gi, '<\\/script');
});

fs.mkdirSync(path.dirname(process.argv[2]), { recursive: true });
fs.writeFileSync(process.argv[2], zlib.gzipSync(Buffer.from(page, 'utf8')));
