// Shared Vue code of the generated app: the API helper, the page mixins and the app start.
// Loaded after vue.js and vue-router.js and before the page components. Plain ES5.
__vuetrumbowygcomponent
__vueflatpickrcomponent

var AppApi = {
	// Sends a request to the app (path like "products/list") and calls done(json) or fail(json, status).
	request: function (method, path, data, done, fail) {
		var xhr = new XMLHttpRequest();
		xhr.open(method, (window.appBaseUrl || '') + path, true);
		xhr.setRequestHeader('Accept', 'application/json');
		xhr.setRequestHeader('X-CSRF-Token', window.csrfToken || '');
		if (method == 'POST' && !(data instanceof FormData)) {
			xhr.setRequestHeader('Content-Type', 'application/json');
		}
		xhr.onreadystatechange = function () {
			if (xhr.readyState != 4) {
				return;
			}
			var res = null;
			try {
				res = JSON.parse(xhr.responseText);
			} catch (e) {
				res = { message: xhr.responseText };
			}
			if (xhr.status >= 200 && xhr.status < 300) {
				if (done) { done(res); }
			} else if (fail) {
				fail(res, xhr.status);
			}
		};
		xhr.send(data ? (data instanceof FormData ? data : JSON.stringify(data)) : null);
	},
	get: function (path, params, done, fail) {
		var query = AppApi.query(params);
		AppApi.request('GET', path + (query ? '?' + query : ''), null, done, fail);
	},
	post: function (path, data, done, fail) {
		AppApi.request('POST', path, data, done, fail);
	},
	query: function (params) {
		var parts = [];
		for (var key in params) {
			if (params.hasOwnProperty(key) && params[key] !== null && params[key] !== undefined && params[key] !== '') {
				parts.push(encodeURIComponent(key) + '=' + encodeURIComponent(params[key]));
			}
		}
		return parts.join('&');
	}
};

// The address of one record: "products/view" and 5 give "products/view/5"; without an id (the
// account pages) the page's own address.
function recordPath(apipath, id) {
	return (id === null || id === undefined || id === '') ? apipath : apipath + '/' + encodeURIComponent(id);
}

// The tag of a page component: "products/list" gives "products-list".
function pageTag(apipath) {
	var parts = apipath.toLowerCase().split('/');
	return parts[0] + '-' + (parts[1] || 'index').replace(/_/g, '');
}

// Adds the data entries a page defines in window[<componentID>PageData] to its own data.
function pageData(data, componentid) {
	var extra = window[componentid + 'PageData'] || {};
	for (var key in extra) {
		if (extra.hasOwnProperty(key)) {
			data[key] = extra[key];
		}
	}
	return data;
}

var PageMixin = {
	props: {
		showheader: { type: Boolean, default: true },
		headertitle: { type: String, default: '' }
	},
	data: function () {
		return { loading: false, errors: {}, errorMsg: '', searchText: '' };
	},
	methods: {
		flash: function (msg) {
			if (msg && this.$root.showFlash) {
				this.$root.showFlash(msg);
			}
		},
		apiFail: function (res, status) {
			this.loading = false;
			this.errors = (res && res.errors && !Array.isArray(res.errors)) ? res.errors : {};
			this.errorMsg = (res && res.message) ? res.message : ('Error ' + status);
			// Without a login the user is sent to the login page (the app's home).
			if (status == 401 && window.appHasLogin && this.$route && this.$route.path != '/') {
				this.$router.push('/');
			}
		},
		goTo: function (path) {
			this.$router.push(path);
		}
	}
};

var ListPageMixin = {
	data: function () {
		return { records: [], totalRecords: 0, currentPage: 1, orderBy: '', orderType: '', selectedItems: [], filterValues: {}, filterMessages: {} };
	},
	computed: {
		recordLimit: function () {
			return parseInt(this.limit, 10) || defaultPageLimit;
		},
		totalPages: function () {
			return Math.max(1, Math.ceil(this.totalRecords / this.recordLimit));
		},
		canLoadMore: function () {
			return this.records.length < this.totalRecords;
		}
	},
	methods: {
		// Loads a page of records; append keeps the records already shown (load more).
		loadPage: function (append) {
			var self = this;
			var path = this.apipath;
			if (this.fieldname) {
				path += '/' + encodeURIComponent(this.fieldname) + '/' + encodeURIComponent(this.fieldvalue);
			}
			var search = this.searchText || (this.$route && this.$route.query.search) || '';
			var params = { page: this.currentPage, limit: this.recordLimit, search: search, orderby: this.orderBy || this.sortby, ordertype: this.orderType || this.sorttype };
			for (var key in this.filterValues) {
				if (this.filterValues.hasOwnProperty(key)) {
					params[key] = this.filterValues[key];
				}
			}
			self.loading = true;
			AppApi.get(path, params, function (res) {
				self.loading = false;
				self.records = append ? self.records.concat(res.records) : res.records;
				self.totalRecords = res.total_records;
			}, this.apiFail);
		},
		search: function () {
			this.currentPage = 1;
			this.load();
		},
		// Sets the value of a filter component (sent as the request value "name"); arrays are sent
		// joined with commas. The list is loaded again unless noload is set.
		setFilter: function (name, value, message, noload) {
			if (Array.isArray(value)) {
				value = value.filter(function (v) { return v !== null && v !== ''; }).join(',');
			}
			this.$set(this.filterValues, name, (value === null || value === undefined) ? '' : value);
			if (message) {
				this.$set(this.filterMessages, name, value !== '' ? message + ': ' + value : '');
			}
			if (!noload) {
				this.currentPage = 1;
				this.load();
			}
		},
		setPage: function (page) {
			this.currentPage = Math.min(Math.max(1, page), this.totalPages);
			this.load();
		},
		loadMore: function () {
			this.currentPage++;
			this.loadPage(true);
		},
		sortBy: function (field) {
			this.orderType = (this.orderBy == field && this.orderType == 'ASC') ? 'DESC' : 'ASC';
			this.orderBy = field;
			this.load();
		},
		recordSequence: function (index) {
			return (this.currentPage - 1) * this.recordLimit + index + 1;
		},
		toggleSelectAll: function (event) {
			var self = this;
			self.selectedItems = event.target.checked ? self.records.map(function (r) { return r[self.primarykey]; }) : [];
		},
		deleteRecord: function (id) {
			var self = this;
			if (self.promptdeletemessage && !window.confirm(self.promptdeletemessage)) {
				return;
			}
			AppApi.post(self.tablename + '/delete/' + encodeURIComponent(id), {}, function () {
				self.flash(self.deleteflashmsg);
				self.selectedItems = [];
				self.load();
			}, this.apiFail);
		},
		// Downloads the records shown as a CSV file.
		exportRecords: function () {
			var names = this.fields.map(function (f) { return f.name; });
			var lines = [names.join(',')];
			this.records.forEach(function (r) {
				lines.push(names.map(function (n) {
					var v = (r[n] === null || r[n] === undefined) ? '' : String(r[n]);
					return '"' + v.replace(/"/g, '""') + '"';
				}).join(','));
			});
			var link = document.createElement('a');
			link.href = 'data:text/csv;charset=utf-8,' + encodeURIComponent(lines.join('\r\n'));
			link.download = (this.tablename || 'records') + '.csv';
			document.body.appendChild(link);
			link.click();
			document.body.removeChild(link);
		}
	}
};

// Add and edit pages: the record is in "data"; edit pages load it first.
var FormPageMixin = {
	props: {
		id: { default: null },
		informwizard: { default: false },
		submitAction: { type: String, default: '' }
	},
	data: function () {
		return { submitting: false };
	},
	methods: {
		loadRecord: function () {
			var self = this;
			self.loading = true;
			AppApi.get(recordPath(self.apipath, self.id), {}, function (res) {
				self.loading = false;
				self.data = res;
			}, this.apiFail);
		},
		submit: function () {
			var self = this;
			// In a form wizard step: "movenext" goes to the next step without saving.
			if (self.informwizard !== undefined && self.informwizard !== false && self.submitAction == 'movenext') {
				wizardNext(self.$el);
				return;
			}
			var path = self.apipath + (self.id !== null && self.id !== undefined ? '/' + encodeURIComponent(self.id) : '');
			self.submitting = true;
			self.errors = {};
			self.errorMsg = '';
			AppApi.post(path, self.data, function (res) {
				self.submitting = false;
				self.flash(self.flashmsg);
				if (self.informwizard !== undefined && self.informwizard !== false) {
					wizardNext(self.$el);
				} else {
					self.afterSubmit(res);
				}
			}, function (res, status) {
				self.submitting = false;
				self.apiFail(res, status);
			});
		},
		afterSubmit: function () {
		}
	}
};

var ViewPageMixin = {
	props: {
		id: { default: null }
	},
	data: function () {
		return { notFound: false };
	},
	methods: {
		load: function () {
			var self = this;
			self.loading = true;
			self.notFound = false;
			AppApi.get(recordPath(self.apipath, self.id), {}, function (res) {
				self.loading = false;
				self.data = res;
			}, function (res, status) {
				self.apiFail(res, status);
				self.notFound = (status == 404);
			});
		},
		deleteRecord: function (id) {
			var self = this;
			if (self.promptdeletemessage && !window.confirm(self.promptdeletemessage)) {
				return;
			}
			AppApi.post(self.tablename + '/delete/' + encodeURIComponent(id), {}, function () {
				self.flash(self.deleteflashmsg);
				self.$router.push('/' + self.tablename);
			}, this.apiFail);
		},
		exportRecord: function () {
			var lines = [];
			for (var key in this.data) {
				if (this.data.hasOwnProperty(key)) {
					lines.push('"' + key + '","' + String(this.data[key] === null ? '' : this.data[key]).replace(/"/g, '""') + '"');
				}
			}
			var link = document.createElement('a');
			link.href = 'data:text/csv;charset=utf-8,' + encodeURIComponent(lines.join('\r\n'));
			link.download = (this.tablename || 'record') + '.csv';
			document.body.appendChild(link);
			link.click();
			document.body.removeChild(link);
		}
	}
};

// Google map of a page (the googlemap component, <app-map ref="googlemap">). Google's script
// (layout: googlemapscript) calls googleMapsReady() when it is loaded; without it the map stays
// empty. The page's loadMapMarkers() adds one marker per record with addMapMarker().
var GoogleMapMixin = {
	data: function () {
		return { mapMarkers: [] };
	},
	watch: {
		records: function () {
			this.$nextTick(this.setMapMarkers);
		},
		data: function () {
			this.$nextTick(this.setMapMarkers);
		}
	},
	created: function () {
		this.$root.$on('google-maps-ready', this.setMapMarkers);
	},
	methods: {
		mapObject: function () {
			var comp = this.$refs.googlemap;
			return (comp && comp.getMap) ? comp.getMap() : null;
		},
		setMapMarkers: function () {
			var map = this.mapObject();
			if (!map) {
				return;
			}
			this.mapMarkers.forEach(function (m) { m.setMap(null); });
			this.mapMarkers = [];
			this.loadMapMarkers();
		},
		addMapMarker: function (position, label, image, info) {
			var map = this.mapObject();
			if (!map) {
				return null;
			}
			var opts = { map: map };
			if (position && position.lat !== undefined) {
				opts.position = { lat: parseFloat(position.lat), lng: parseFloat(position.lng) };
				map.setCenter(opts.position);
			}
			if (label) {
				opts.label = String(label);
			}
			if (image) {
				opts.icon = image;
			}
			var marker = new google.maps.Marker(opts);
			if (info) {
				var win = new google.maps.InfoWindow({ content: String(info) });
				marker.addListener('click', function () { win.open(map, marker); });
			}
			this.mapMarkers.push(marker);
			return marker;
		},
		geocodeAddress: function (address, marker) {
			var map = this.mapObject();
			if (!map || !marker || !address) {
				return;
			}
			new google.maps.Geocoder().geocode({ address: String(address) }, function (results, status) {
				if (status == 'OK' && results.length) {
					marker.setPosition(results[0].geometry.location);
					map.setCenter(results[0].geometry.location);
				}
			});
		}
	}
};

// The map element of the googlemap component.
Vue.component('app-map', {
	props: { zoom: { default: 8 }, draggable: { default: true }, options: { default: null } },
	template: '<div class="map-view"></div>',
	data: function () {
		return { map: null };
	},
	mounted: function () {
		this.getMap();
		this.$root.$on('google-maps-ready', this.getMap);
	},
	methods: {
		getMap: function () {
			if (!this.map && window.google && google.maps) {
				var opts = {};
				for (var key in (this.options || {})) {
					opts[key] = this.options[key];
				}
				opts.zoom = parseInt(this.zoom, 10) || 8;
				opts.draggable = (this.draggable !== false && this.draggable !== 'false');
				opts.center = { lat: 0, lng: 0 };
				this.map = new google.maps.Map(this.$el, opts);
			}
			return this.map;
		}
	}
});

// A random colour such as "#3E95CD".
function random_color() {
	return '#' + ('00000' + Math.floor(Math.random() * 0x1000000).toString(16)).slice(-6).toUpperCase();
}

// Called by Google's script once it is loaded.
function googleMapsReady() {
	if (window.app) {
		window.app.$emit('google-maps-ready');
	}
}

// The options of a list component: [{value, label}] from a JSON list ("a", or {Label, Value}) or
// from an app path answering records ({value, label}, or first and last column).
var OptionListMixin = {
	props: ['value', 'datasource', 'datapath', 'filtermsg'],
	data: function () {
		return { options: [] };
	},
	computed: {
		// The filter message (FilterResultText) is shown while a value is chosen.
		showFilterMsg: function () {
			return this.filtermsg && this.value !== '' && this.value !== null && this.value !== undefined && !(Array.isArray(this.value) && !this.value.length);
		}
	},
	watch: {
		datapath: function () {
			this.loadOptions();
		}
	},
	mounted: function () {
		this.loadOptions();
	},
	methods: {
		toOption: function (o) {
			if (o === null || typeof o != 'object') {
				return { value: o, label: o };
			}
			var keys = Object.keys(o);
			var value = (o.value !== undefined ? o.value : (o.Value !== undefined ? o.Value : o[keys[0]]));
			var label = (o.label !== undefined ? o.label : (o.Label !== undefined ? o.Label : o[keys[keys.length - 1]]));
			return { value: value, label: label };
		},
		loadOptions: function () {
			var self = this;
			if (self.datasource) {
				var list = (typeof self.datasource == 'string') ? JSON.parse(self.datasource) : self.datasource;
				self.options = list.map(self.toOption);
			}
			if (self.datapath) {
				AppApi.get(self.datapath, {}, function (res) {
					self.options = (res || []).map(self.toOption);
				});
			}
		}
	}
};

// Check box list (type checkbox, the value is an array) or radio button list, filter components.
Vue.component('app-check-list', {
	mixins: [OptionListMixin],
	props: { type: { default: 'checkbox' }, isbutton: { default: false }, btnvertical: { default: false }, btnvariant: { default: 'secondary' }, checkclass: { default: '' } },
	template: '<div :class="isbutton ? (btnvertical ? \'btn-group-vertical\' : \'btn-group\') : \'check-list\'">' +
		'<label v-for="(opt, i) in options" :key="i" :class="isbutton ? [\'btn\', \'btn-\' + btnvariant, isChecked(opt.value) ? \'active\' : \'\'] : [\'form-check\', checkclass]">' +
		 '<input :type="type" :class="isbutton ? \'\' : \'form-check-input\'" :style="isbutton ? \'display: none\' : \'\'" :value="opt.value" :checked="isChecked(opt.value)" @change="toggle(opt.value, $event.target.checked)"> {{ opt.label }}</label>' +
		'<div v-if="showFilterMsg" class="filter-msg small text-muted" v-html="filtermsg"></div></div>',
	methods: {
		isChecked: function (v) {
			return (this.type == 'checkbox') ? (Array.isArray(this.value) && this.value.indexOf(v) >= 0) : this.value == v;
		},
		toggle: function (v, checked) {
			if (this.type != 'checkbox') {
				this.$emit('input', v);
				return;
			}
			var list = Array.isArray(this.value) ? this.value.slice() : [];
			var at = list.indexOf(v);
			if (checked && at < 0) {
				list.push(v);
			} else if (!checked && at >= 0) {
				list.splice(at, 1);
			}
			this.$emit('input', list);
		}
	}
});

// Drop-down button whose items set the value (defaultitem: the text of the item that clears it).
Vue.component('app-drop-menu', {
	mixins: [OptionListMixin],
	props: { btntext: { default: '' }, defaultitem: { default: '' }, variant: { default: 'secondary' }, size: { default: '' } },
	data: function () {
		return { open: false };
	},
	template: '<div class="dropdown d-inline-block"><button type="button" class="btn dropdown-toggle" :class="[\'btn-\' + variant, size ? \'btn-\' + size : \'\']" @click="open = !open"><slot></slot> {{ selectedLabel() || btntext }}</button>' +
		'<div class="dropdown-menu" :class="{ show: open }"><a v-if="defaultitem" class="dropdown-item" href="javascript:void(0)" @click="choose(\'\')">{{ defaultitem }}</a>' +
		'<a v-for="(opt, i) in options" :key="i" class="dropdown-item" :class="{ active: opt.value == value }" href="javascript:void(0)" @click="choose(opt.value)">{{ opt.label }}</a></div>' +
		'<div v-if="showFilterMsg" class="filter-msg small text-muted" v-html="filtermsg"></div></div>',
	methods: {
		selectedLabel: function () {
			var self = this;
			var opt = self.options.filter(function (o) { return o.value == self.value && self.value !== ''; })[0];
			return opt ? opt.label : '';
		},
		choose: function (v) {
			this.open = false;
			this.$emit('input', v);
		}
	}
});

// Nav list (tabs or pills) whose items set the value.
Vue.component('app-nav-list', {
	mixins: [OptionListMixin],
	props: { defaultitem: { default: '' }, vertical: { default: false }, fill: { default: false }, justify: { default: false }, pill: { default: false }, tab: { default: false } },
	template: '<ul class="nav" :class="{ \'nav-pills\': pill, \'nav-tabs\': tab && !pill, \'flex-column\': vertical, \'nav-fill\': fill, \'nav-justified\': justify }">' +
		'<li v-if="defaultitem" class="nav-item"><a class="nav-link" :class="{ active: !value }" href="javascript:void(0)" @click="$emit(\'input\', \'\')">{{ defaultitem }}</a></li>' +
		'<li v-for="(opt, i) in options" :key="i" class="nav-item"><a class="nav-link" :class="{ active: opt.value == value }" href="javascript:void(0)" @click="$emit(\'input\', opt.value)">{{ opt.label }}</a></li>' +
		'<li v-if="showFilterMsg" class="nav-item filter-msg small text-muted px-2" v-html="filtermsg"></li></ul>'
});

// Date filter: mode single (a date), range ([start, end]) or multiple (a list of dates).
Vue.component('app-date', {
	props: { value: { default: '' }, mode: { default: 'single' }, enabletime: { default: false }, nocalendar: { default: false }, placeholder: { default: '' } },
	data: function () {
		return { start: '', end: '', one: '' };
	},
	computed: {
		inputType: function () {
			return this.nocalendar ? 'time' : (this.enabletime ? 'datetime-local' : 'date');
		}
	},
	template: '<div class="app-date">' +
		'<div v-if="mode == \'range\'" class="d-flex"><input class="form-control" :type="inputType" v-model="start" @change="emitRange()"><input class="form-control" :type="inputType" v-model="end" @change="emitRange()"></div>' +
		'<div v-else-if="mode == \'multiple\'"><input class="form-control" :type="inputType" v-model="one" @change="addDate()"><span v-for="(d, i) in (value || [])" :key="i" class="badge badge-secondary mr-1" @click="removeDate(i)">{{ d }} &times;</span></div>' +
		'<input v-else class="form-control" :type="inputType" :placeholder="placeholder" :value="value" @change="$emit(\'input\', $event.target.value)"></div>',
	methods: {
		emitRange: function () {
			this.$emit('input', [this.start, this.end]);
		},
		addDate: function () {
			var list = Array.isArray(this.value) ? this.value.slice() : [];
			if (this.one && list.indexOf(this.one) < 0) {
				list.push(this.one);
			}
			this.one = '';
			this.$emit('input', list);
		},
		removeDate: function (i) {
			var list = this.value.slice();
			list.splice(i, 1);
			this.$emit('input', list);
		}
	}
});

// Range filter: one slider (a number) or, when the value is a list of two numbers, two sliders.
Vue.component('app-range', {
	props: { value: { default: 0 }, min: { default: 0 }, max: { default: 100 }, interval: { default: 1 } },
	template: '<div class="app-range">' +
		'<template v-if="Array.isArray(value)"><input type="range" class="custom-range" :min="min" :max="max" :step="interval" :value="value[0]" @change="setPart(0, $event.target.value)">' +
		'<input type="range" class="custom-range" :min="min" :max="max" :step="interval" :value="value[1]" @change="setPart(1, $event.target.value)"><small>{{ value[0] }} - {{ value[1] }}</small></template>' +
		'<template v-else><input type="range" class="custom-range" :min="min" :max="max" :step="interval" :value="value" @change="$emit(\'input\', parseFloat($event.target.value))"><small>{{ value }}</small></template></div>',
	methods: {
		setPart: function (i, v) {
			var list = this.value.slice();
			list[i] = parseFloat(v);
			this.$emit('input', list);
		}
	}
});

// Number of a record count component, read from components/<name> ({"value": n}).
Vue.component('record-count', {
	props: { name: String, title: { default: '' }, link: { default: '' }, prefix: { default: '' }, suffix: { default: '' }, desc: { default: '' }, progressmax: { default: 0 }, layout: { default: 'box' } },
	data: function () {
		return { value: null };
	},
	computed: {
		href: function () {
			var link = String(this.link || '');
			if (link === '' || link == '#') {
				return null;
			}
			return /^(https?:)?\/\//.test(link) ? link : '#/' + link.replace(/^[#\/]+/, '');
		},
		percent: function () {
			var max = parseFloat(this.progressmax) || 0;
			return max > 0 ? Math.min(100, Math.round(100 * (parseFloat(this.value) || 0) / max)) : 0;
		}
	},
	template: '<a class="record-count d-block p-3 mb-3" :class="\'record-count-\' + layout" :href="href">' +
		'<div class="title"><slot></slot> {{ title }}</div>' +
		'<div class="value h3 mb-0">{{ prefix }}<span class="record-count-value">{{ value === null ? \'...\' : value }}</span>{{ suffix }}</div>' +
		'<small v-if="desc">{{ desc }}</small>' +
		'<div v-if="progressmax > 0" class="progress mt-2" style="height: 6px"><div class="progress-bar" :style="{ width: percent + \'%\' }"></div></div></a>',
	mounted: function () {
		var self = this;
		AppApi.get('components/' + self.name, {}, function (res) {
			self.value = res.value;
		});
	}
});

// Chart of a chart component: datapath (components/<chart>) answers {labels: [...], datasets: [[...], ...]}
// and datasets gives each dataset's label and colours. Drawn with Chart.js (layout: chartsplugin).
Vue.component('app-chart', {
	props: { type: { default: 'bar' }, datapath: String, datasets: { default: function () { return []; } }, options: { default: function () { return {}; } } },
	data: function () {
		return { labels: [], values: [] };
	},
	template: '<div class="app-chart"><canvas ref="canvas"></canvas></div>',
	mounted: function () {
		var self = this;
		AppApi.get(self.datapath, {}, function (res) {
			self.labels = res.labels || [];
			self.values = res.datasets || [];
			self.draw();
		});
	},
	methods: {
		draw: function () {
			if (!window.Chart) {
				return;
			}
			var self = this;
			var colors = ['#3e95cd', '#8e5ea2', '#3cba9f', '#e8c3b9', '#c45850', '#ffa600', '#58508d', '#bc5090'];
			var round = (['pie', 'doughnut', 'polarArea'].indexOf(self.type) >= 0);
			var sets = self.values.map(function (values, i) {
				var set = {};
				var given = self.datasets[i] || {};
				for (var key in given) {
					set[key] = given[key];
				}
				// The chart settings' colour choices RandomSingleColor and RandomDifferentColor
				// (one colour per value) are given upper-cased.
				['backgroundColor', 'borderColor', 'pointBackgroundColor'].forEach(function (key) {
					if (set[key] == 'RANDOMSINGLECOLOR') {
						set[key] = random_color();
					} else if (set[key] == 'RANDOMDIFFERENTCOLOR') {
						set[key] = values.map(function () { return random_color(); });
					}
				});
				if (!set.backgroundColor) {
					set.backgroundColor = round ? values.map(function (v, j) { return colors[j % colors.length]; }) : colors[i % colors.length];
				}
				set.data = values;
				return set;
			});
			new Chart(self.$refs.canvas, { type: self.type, data: { labels: self.labels, datasets: sets }, options: self.options });
		}
	}
});

// Import button of a list page: sends the chosen file to apipath (<table>/import_data).
Vue.component('app-import', {
	props: { apipath: String, buttonclass: { default: 'btn btn-sm btn-secondary' }, accept: { default: '.csv,.json' } },
	data: function () {
		return { message: '', error: false };
	},
	template: '<span class="app-import"><button type="button" :class="buttonclass" @click="$refs.file.click()"><slot></slot></button>' +
		'<input ref="file" type="file" style="display: none" :accept="accept" @change="upload($event)"><small v-if="message" class="ml-2" :class="error ? \'text-danger\' : \'text-success\'">{{ message }}</small></span>',
	methods: {
		upload: function (event) {
			var self = this;
			var file = event.target.files[0];
			if (!file) {
				return;
			}
			var form = new FormData();
			form.append('file', file);
			AppApi.post(self.apipath, form, function (res) {
				self.error = false;
				self.message = res.message;
				self.$emit('imported', res);
			}, function (res) {
				self.error = true;
				self.message = (res && res.message) ? res.message : 'Import failed';
			});
			event.target.value = '';
		}
	}
});

// Menu whose items are records of datapath: label and value name columns, path + '/' + value the link.
Vue.component('app-dynamic-menu', {
	props: { datapath: String, path: { default: '' }, label: { default: 'label' }, value: { default: 'value' }, menuclass: { default: 'nav' }, responsive: { default: true } },
	data: function () {
		return { items: [] };
	},
	template: '<ul :class="menuclass"><li v-for="(item, i) in items" :key="i" class="nav-item"><router-link class="nav-link" :to="link(item)"><slot></slot> {{ item[label] }}</router-link></li></ul>',
	mounted: function () {
		var self = this;
		AppApi.get(self.datapath, {}, function (res) {
			self.items = res || [];
		});
	},
	methods: {
		link: function (item) {
			return '/' + String(this.path).replace(/^\/+|\/+$/g, '') + '/' + encodeURIComponent(item[this.value]);
		}
	}
});

// Tab page group (tabs or pills, optionally vertical) and its tabs.
Vue.component('app-tabs', {
	props: { pills: { default: false }, justified: { default: false }, vertical: { default: false }, title: { default: '' } },
	data: function () {
		return { tabs: [], active: 0 };
	},
	template: '<div class="app-tabs" :class="{ \'d-flex\': vertical }"><h5 v-if="title">{{ title }}</h5>' +
		'<ul class="nav mb-2" :class="{ \'nav-pills\': pills, \'nav-tabs\': !pills, \'nav-fill\': justified, \'flex-column\': vertical }">' +
		'<li v-for="(tab, i) in tabs" :key="i" class="nav-item"><a class="nav-link" :class="{ active: i == active }" href="javascript:void(0)" @click="active = i"><span v-html="tab.icon"></span> {{ tab.title }}</a></li></ul>' +
		'<div class="tab-content flex-grow-1"><slot></slot></div></div>',
	methods: {
		register: function (tab) {
			this.tabs.push(tab);
			return this.tabs.length - 1;
		}
	}
});
Vue.component('app-tab', {
	props: { title: { default: '' }, icon: { default: '' } },
	data: function () {
		return { index: -1 };
	},
	template: '<div class="tab-pane" v-show="$parent.active == index"><slot></slot></div>',
	created: function () {
		this.index = this.$parent.register ? this.$parent.register(this) : 0;
	}
});

// Accordion group and its panels (the first panel starts open).
Vue.component('app-accordion', {
	props: { title: { default: '' } },
	data: function () {
		return { open: 0, count: 0 };
	},
	template: '<div class="app-accordion"><h5 v-if="title">{{ title }}</h5><slot></slot></div>'
});
Vue.component('app-accordion-panel', {
	props: { title: { default: '' }, icon: { default: '' }, headerclass: { default: 'card-header' } },
	data: function () {
		return { index: 0 };
	},
	template: '<div class="card mb-1"><div :class="headerclass" style="cursor: pointer" @click="$parent.open = ($parent.open == index ? -1 : index)"><span v-html="icon"></span> {{ title }}</div>' +
		'<div v-show="$parent.open == index" class="card-body"><slot></slot></div></div>',
	created: function () {
		this.index = this.$parent.count++;
	}
});

// A button that opens a modal window with its content.
Vue.component('app-modal', {
	props: { buttontext: { default: '' }, buttonclass: { default: 'btn btn-primary' }, title: { default: '' }, size: { default: '' }, okaytext: { default: '' }, canceltext: { default: '' }, backdrop: { default: true }, icon: { default: '' } },
	data: function () {
		return { open: false };
	},
	template: '<div class="app-modal d-inline-block"><button type="button" :class="buttonclass" @click="open = true"><span v-html="icon"></span> {{ buttontext }}</button>' +
		'<div v-if="open" class="modal d-block" style="display: block; background: rgba(0,0,0,0.4)" @click.self="backdrop ? (open = false) : null"><div class="modal-dialog" :class="size ? (String(size).indexOf(\'modal-\') == 0 ? size : \'modal-\' + size) : \'\'"><div class="modal-content">' +
		'<div class="modal-header"><h5 class="modal-title">{{ title }}</h5><button type="button" class="close" @click="open = false">&times;</button></div>' +
		'<div class="modal-body"><slot></slot></div>' +
		'<div v-if="okaytext || canceltext" class="modal-footer"><button v-if="canceltext" type="button" class="btn btn-secondary" @click="open = false">{{ canceltext }}</button><button v-if="okaytext" type="button" class="btn btn-primary" @click="open = false">{{ okaytext }}</button></div>' +
		'</div></div></div></div>'
});

// A button (buttoncomponent opened as modal) that shows a page component in a modal window:
// component "productsView" or "/products" (list), props the page's props.
Vue.component('app-modal-button', {
	props: { component: String, props: { default: function () { return {}; } } },
	data: function () {
		return { open: false };
	},
	computed: {
		tag: function () {
			var p = String(this.component).replace(/^\/+/, '');
			if (p.indexOf('/') < 0 && /[A-Z]/.test(p)) {
				return p.replace(/([a-z0-9])([A-Z])/, '$1-$2').toLowerCase();
			}
			return pageTag(p.indexOf('/') < 0 ? p + '/list' : p);
		}
	},
	template: '<span><button type="button" class="btn" @click="open = true"><slot></slot></button>' +
		'<div v-if="open" class="modal d-block" style="display: block; background: rgba(0,0,0,0.4)" @click.self="open = false"><div class="modal-dialog modal-lg"><div class="modal-content">' +
		'<div class="modal-header"><button type="button" class="close" @click="open = false">&times;</button></div>' +
		'<div class="modal-body"><component :is="tag" v-bind="props"></component></div></div></div></div></span>'
});

// Form wizard and its steps; wizardNext(element) moves the wizard around the element to its next step.
Vue.component('app-wizard', {
	props: { title: { default: '' }, subtitle: { default: '' }, shape: { default: '' }, color: { default: '' } },
	data: function () {
		return { steps: [], active: 0 };
	},
	template: '<div class="app-wizard"><h4 v-if="title">{{ title }}</h4><p v-if="subtitle" class="text-muted">{{ subtitle }}</p>' +
		'<ul class="nav nav-pills nav-fill mb-3"><li v-for="(step, i) in steps" :key="i" class="nav-item"><a class="nav-link" :class="{ active: i == active, disabled: i > active }" :style="i == active && color ? { backgroundColor: color } : {}" href="javascript:void(0)" @click="active = Math.min(active, i)"><span v-html="step.icon"></span> {{ step.title }}</a></li></ul>' +
		'<slot></slot><div class="mt-2"><button v-if="active > 0" type="button" class="btn btn-light" @click="active--">&laquo;</button></div></div>',
	mounted: function () {
		this.$el.appWizard = this;
	},
	methods: {
		register: function (step) {
			this.steps.push(step);
			return this.steps.length - 1;
		},
		next: function () {
			if (this.active < this.steps.length - 1) {
				this.active++;
			}
		}
	}
});
Vue.component('app-wizard-step', {
	props: { title: { default: '' }, icon: { default: '' } },
	data: function () {
		return { index: -1 };
	},
	template: '<div v-show="$parent.active == index" class="wizard-step"><slot></slot></div>',
	created: function () {
		this.index = this.$parent.register ? this.$parent.register(this) : 0;
	}
});

function wizardNext(element) {
	var el = element && element.closest ? element.closest('.app-wizard') : null;
	if (el && el.appWizard) {
		el.appWizard.next();
	}
}

// A select list whose options are given as <option> children and/or loaded from datapath
// (an app path answering [{value, label}, ...]).
Vue.component('app-select', {
	props: ['value', 'datapath', 'multiple', 'limit', 'placeholder'],
	data: function () {
		return { options: [] };
	},
	template: '<select class="form-control" :value="value" @change="$emit(\'input\', $event.target.value)">' +
		'<option value="">{{ placeholder || \'\' }}</option><slot></slot>' +
		'<option v-for="(opt, i) in options" :key="i" :value="opt.value">{{ opt.label }}</option></select>',
	watch: {
		datapath: function () {
			this.loadOptions();
		}
	},
	mounted: function () {
		this.loadOptions();
	},
	methods: {
		loadOptions: function () {
			var self = this;
			if (!self.datapath) {
				return;
			}
			AppApi.get(self.datapath, {}, function (res) {
				self.options = (res || []).map(function (o) {
					return (typeof o == 'object') ? { value: (o.value !== undefined ? o.value : o[Object.keys(o)[0]]), label: (o.label !== undefined ? o.label : o[Object.keys(o)[Object.keys(o).length - 1]]) } : { value: o, label: o };
				});
			});
		}
	}
});

// Starts the app with the routes of all pages.
function startApp(routes) {
	var router = new VueRouter({ routes: routes });
	window.app = new Vue({
		el: '#app',
		router: router,
		data: { flashMsg: '', activeUser: window.activeUser || null },
		methods: {
			showFlash: function (msg) {
				var self = this;
				self.flashMsg = msg;
				setTimeout(function () { self.flashMsg = ''; }, 3000);
			}
		}
	});
}
