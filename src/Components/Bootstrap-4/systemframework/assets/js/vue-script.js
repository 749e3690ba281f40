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
		if (method == 'POST') {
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
		xhr.send(data ? JSON.stringify(data) : null);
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
		},
		goTo: function (path) {
			this.$router.push(path);
		}
	}
};

var ListPageMixin = {
	data: function () {
		return { records: [], totalRecords: 0, currentPage: 1, orderBy: '', orderType: '', selectedItems: [] };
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
		id: { default: null }
	},
	data: function () {
		return { submitting: false };
	},
	methods: {
		loadRecord: function () {
			var self = this;
			self.loading = true;
			AppApi.get(self.apipath + '/' + encodeURIComponent(self.id), {}, function (res) {
				self.loading = false;
				self.data = res;
			}, this.apiFail);
		},
		submit: function () {
			var self = this;
			var path = self.apipath + (self.id !== null && self.id !== undefined ? '/' + encodeURIComponent(self.id) : '');
			self.submitting = true;
			self.errors = {};
			self.errorMsg = '';
			AppApi.post(path, self.data, function (res) {
				self.submitting = false;
				self.flash(self.flashmsg);
				self.afterSubmit(res);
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
			AppApi.get(self.apipath + '/' + encodeURIComponent(self.id), {}, function (res) {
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

// Map components are not part of this version: the mixin only keeps pages that use it working.
var GoogleMapMixin = {
	methods: {
		setMapMarkers: function () {
		},
		geocodeAddress: function () {
		}
	}
};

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
		data: { flashMsg: '' },
		methods: {
			showFlash: function (msg) {
				var self = this;
				self.flashMsg = msg;
				setTimeout(function () { self.flashMsg = ''; }, 3000);
			}
		}
	});
}
